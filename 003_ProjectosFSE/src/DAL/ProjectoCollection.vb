Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList holding Projecto records; all list behaviour comes from the base
''' class.
''' </summary>
<Serializable()> _
Public Class ProjectoCollection
    Inherits ActiveList(Of Projecto, ProjectoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
