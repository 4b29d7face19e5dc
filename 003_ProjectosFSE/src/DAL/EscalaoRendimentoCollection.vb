Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of rows from the EscalaoRendimento table.
''' </summary>
<Serializable()> _
Public Class EscalaoRendimentoCollection
    Inherits ActiveList(Of EscalaoRendimento, EscalaoRendimentoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
