Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of FormadorEmAccao records; ActiveList supplies loading and querying.
''' </summary>
<Serializable()> _
Public Class FormadorEmAccaoCollection
    Inherits ActiveList(Of FormadorEmAccao, FormadorEmAccaoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
