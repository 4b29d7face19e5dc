Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of FormadorEventual records, filled through ActiveList queries.
''' </summary>
<Serializable()> _
Public Class FormadorEventualCollection
    Inherits ActiveList(Of FormadorEventual, FormadorEventualCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
