Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList holding DocumentoImputacao records; it adds nothing beyond the base
''' list.
''' </summary>
<Serializable()> _
Public Class DocumentoImputacaoCollection
    Inherits ActiveList(Of DocumentoImputacao, DocumentoImputacaoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
