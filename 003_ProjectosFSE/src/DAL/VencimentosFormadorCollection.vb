Imports SubSonic
Namespace DAL
''' <summary>
''' A SubSonic ActiveList of VencimentosFormador records; all behaviour comes from ActiveList.
''' </summary>
<Serializable()> _
Public Class VencimentosFormadorCollection
    Inherits ActiveList(Of VencimentosFormador, VencimentosFormadorCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
