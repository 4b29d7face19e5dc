Imports SubSonic
Namespace DAL
''' <summary>
''' Typed list of DocumentoFormandoAlojamento records; every member besides the empty constructor
''' comes from ActiveList.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoAlojamentoCollection
    Inherits ActiveList(Of DocumentoFormandoAlojamento, DocumentoFormandoAlojamentoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
