Imports SubSonic
Namespace DAL
''' <summary>
''' Serializable lets this typed list of Accao records be serialized.
''' </summary>
<Serializable()> _
Public Class AccaoCollection
    Inherits ActiveList(Of Accao, AccaoCollection)

    ''' <summary>
    ''' Empty constructor; the list starts with no items.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
End Namespace
