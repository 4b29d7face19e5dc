Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of TabelaEscalaoPreco records, adding no members.
''' </summary>
<Serializable()> _
Public Class TabelaEscalaoPrecoCollection
    Inherits ActiveList(Of TabelaEscalaoPreco, TabelaEscalaoPrecoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
