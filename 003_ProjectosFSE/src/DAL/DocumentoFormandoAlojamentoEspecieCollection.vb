Imports SubSonic
Namespace DAL
''' <summary>
''' Typed list of DocumentoFormandoAlojamentoEspecie records; every member besides the empty
''' constructor comes from ActiveList.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoAlojamentoEspecieCollection
    Inherits ActiveList(Of DocumentoFormandoAlojamentoEspecie, DocumentoFormandoAlojamentoEspecieCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
