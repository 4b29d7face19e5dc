Imports SubSonic
Namespace DAL
''' <summary>
''' Typed ActiveList of IAS rows; its behaviour is all inherited.
''' </summary>
<Serializable()> _
Public Class IASCollection
    Inherits ActiveList(Of IAS, IASCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
