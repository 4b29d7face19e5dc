Imports SubSonic
Namespace DAL
''' <summary>
''' A SubSonic ActiveList of Vinculo records; all behaviour comes from ActiveList.
''' </summary>
<Serializable()> _
Public Class VinculoCollection
    Inherits ActiveList(Of Vinculo, VinculoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
