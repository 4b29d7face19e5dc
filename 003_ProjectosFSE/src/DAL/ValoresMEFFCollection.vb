Imports SubSonic
Namespace DAL
''' <summary>
''' A SubSonic ActiveList of ValoresMEFF records; all list behaviour comes from ActiveList.
''' </summary>
<Serializable()> _
Public Class ValoresMEFFCollection
    Inherits ActiveList(Of ValoresMEFF, ValoresMEFFCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
