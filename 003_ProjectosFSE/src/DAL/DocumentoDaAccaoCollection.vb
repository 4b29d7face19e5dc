Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of DocumentoDaAccao records, with only an empty constructor.
''' </summary>
<Serializable()> _
Public Class DocumentoDaAccaoCollection
    Inherits ActiveList(Of DocumentoDaAccao, DocumentoDaAccaoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
