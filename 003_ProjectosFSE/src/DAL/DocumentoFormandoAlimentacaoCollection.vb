Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of DocumentoFormandoAlimentacao records, loaded and saved through
''' ActiveList.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoAlimentacaoCollection
    Inherits ActiveList(Of DocumentoFormandoAlimentacao, DocumentoFormandoAlimentacaoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
