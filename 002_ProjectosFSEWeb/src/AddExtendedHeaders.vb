' Builds one extended header row above a DataGridView from tuples of (start column index, span,
' caption). Each tuple becomes a bordered header that spans its columns and carries a bold centred
' label. Every other column gets an empty one-column header. Columns covered by a span are
' skipped. For example, the tuple (2, 3, "X") on six columns gives empty headers at 0 and 1, an
' "X" header at 2 spanning 2 to 4, and an empty header at 5.
Imports Relatorios.FSE
Imports System.Collections.Generic
Imports Gizmox.WebGUI.Forms
Imports System.Drawing
Imports DevMensagens
Imports System.Web
Imports ProjectosFSE.Domain.Interfaces
Public Class AddExtendedHeaders
    Public Shared Sub AddLegendas(ByVal DG As DataGridView, ByVal dLegendas As List(Of Tuple(Of Integer, Integer, String)))

        ' The grid is left untouched if it already has header controls, so repeated calls do not
        ' add a second set.
        If DG.ExtendedColumnHeaders.HeaderControls.Count <= 0 Then
            DG.ExtendedColumnHeaders.ShowExtendedColumnHeader = True
            DG.ExtendedColumnHeaders.Rows.Add(New ExtendedHeaderRowData(HeightMode.Fixed, 25))
            DG.ExtendedColumnHeaders.Rows(0).Height = 25
            For Each col As DataGridViewColumn In DG.Columns
                'definir os ExtendedHeaders
                Dim dtLegenda = dLegendas.FirstOrDefault(Function(x) x.Item1 = col.Index)
                If dtLegenda Is Nothing Then
                    ' This is true for columns strictly inside an earlier span, for example
                    ' columns 3 and 4 for (2, 3, …). No control is added for them because the
                    ' spanning header already covers them.
                    If dLegendas.Any(Function(x) col.Index > x.Item1 AndAlso col.Index < x.Item1 + x.Item2) Then Continue For
                    Dim exhead As New ExtendedHeaderUserControl
                    exhead.BorderStyle = BorderStyle.FixedSingle
                    exhead.BorderColor = Color.FromArgb(227, 227, 227)
                    exhead.ColSpan = 1
                    exhead.ColIndex = col.Index
                    DG.ExtendedColumnHeaders.HeaderControls.Add(exhead)
                Else
                    Dim exhead As New ExtendedHeaderUserControl
                    exhead.BorderStyle = BorderStyle.FixedSingle
                    exhead.BorderColor = Color.FromArgb(227, 227, 227)
                    exhead.ColSpan = dtLegenda.Item2
                    exhead.ColIndex = col.Index

                    Dim lbl = New Label
                    lbl.BackColor = Color.White
                    lbl.ForeColor = Color.Black
                    lbl.TextAlign = ContentAlignment.MiddleCenter
                    lbl.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                    lbl.Text = dtLegenda.Item3
                    lbl.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                    exhead.Controls.Add(lbl)
                    DG.ExtendedColumnHeaders.HeaderControls.Add(exhead)
                End If
            Next
        End If
    End Sub
End Class
