Imports SubSonic
Namespace DAL
''' <summary>
''' Typed list of D_Log records, with loading and saving inherited from ActiveList.
''' </summary>
<Serializable()> _
Public Class D_LogCollection
    Inherits ActiveList(Of D_Log, D_LogCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
