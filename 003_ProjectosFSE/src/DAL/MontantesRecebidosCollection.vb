' A serializable SubSonic ActiveList collection of MontantesRecebidos records.
Imports SubSonic
Namespace DAL
<Serializable()> _
Public Class MontantesRecebidosCollection
    Inherits ActiveList(Of MontantesRecebidos, MontantesRecebidosCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
