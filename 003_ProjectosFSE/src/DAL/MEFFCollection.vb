Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of MEFF records that adds only an empty constructor.
''' </summary>
<Serializable()> _
Public Class MEFFCollection
    Inherits ActiveList(Of MEFF, MEFFCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
