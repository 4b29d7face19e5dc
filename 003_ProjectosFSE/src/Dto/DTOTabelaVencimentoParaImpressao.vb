' Bundles a DataTable with the FF string and three totals, all supplied by the caller.
' TotalReceber is stored as passed, not computed from TotalAbonos and TotalDescontos. Each
' parameter shares its property's name, so Me is required in the constructor.
Namespace Dto
Public Class DTOTabelaVencimentoParaImpressao

    Property DT As DataTable
    Property FF As String
    Property TotalAbonos As Double

    Property TotalDescontos As Double

    Property TotalReceber As Double

    Public Sub New(ByVal DT As DataTable, ByVal FF As String, ByVal totalAbonos As Double, ByVal totalDescontos As Double, ByVal totalReceber As Double)
        Me.DT = DT
        Me.FF = FF
        Me.TotalAbonos = totalAbonos
        Me.TotalDescontos = totalDescontos
        Me.TotalReceber = totalReceber
    End Sub

End Class
End Namespace
