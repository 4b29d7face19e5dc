' Lists reports in a grid and runs the chosen one. Each row keeps its Relatorio in Tag, and a
' double-click closes the form, then prints that report.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web.Extensions.UI
Imports ProjectosFSE

Public Class JListagemRelatorios

    Public Sub New()

        ' This call is required by the WebGUI Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub PopulateForm(lista As List(Of Relatorio))
        DGListagemRelatorios.Clear
        
        For Each item In lista
            DGListagemRelatorios.Rows.Add(item.Codigo, item.Nome)
            ' This Tag is the link the double-click handler reads back to find the report for the
            ' row.
            LastRow(DGListagemRelatorios).Tag = item
        Next

        DGListagemRelatorios.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGListagemRelatorios.AutoResizeRows()
    End Sub

    Private Sub DGListagemRelatorios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListagemRelatorios.CellDoubleClick
        ' Não faz nada
        If DGListagemRelatorios.SkipCellClick(e) Then Exit Sub

        ' The report is read before Close and Dispose, so it is still in hand after the form is
        ' gone.
        Dim relatorioSel As Relatorio = DGListagemRelatorios.Rows(e.RowIndex).Tag

        Me.Close()
        Me.Dispose()
        

        relatorioSel.Printer.Print()
    End Sub
End Class
