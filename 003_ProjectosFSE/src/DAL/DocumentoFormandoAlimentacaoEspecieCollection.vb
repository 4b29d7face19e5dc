Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of DocumentoFormandoAlimentacaoEspecie records, loaded and saved through
''' ActiveList.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoAlimentacaoEspecieCollection
    Inherits ActiveList(Of DocumentoFormandoAlimentacaoEspecie, DocumentoFormandoAlimentacaoEspecieCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
