' Lets the user pick one year from the active project's date span, plus a checkbox flag, and hands
' the choice to a listener. Call PopulateForm before showing; OK raises PassaSeleccao.
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.Domain


Public Class JEscolheAnoExportacao

    Inherits MilaLia.Core.Web.FormBase

    Public Sub PopulateForm()

        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        Dim inicio As Integer = SessionData.ProjectoActivo.DataInicio.Year
        Dim fim As Integer = SessionData.ProjectoActivo.DataFim.Year
        Dim val As Integer = 0
        ' Key is the 1-based position, not the year: a 2019–2021 project gives rows (1,2019),
        ' (2,2020), (3,2021).
        For i As Integer = inicio To fim
            val = val + 1
            dt.Rows.Add(val, i)
        Next
        dt.AcceptChanges()

        cmbAno.DataSource = dt.DefaultView
        cmbAno.DisplayMember = "Value"
        cmbAno.ValueMember = "Key"
        ' Starts with nothing selected, so OK needs an explicit pick.
        cmbAno.SelectedIndex = -1
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cmbAno.SelectedValue Is Nothing Then
            MyMsg.W("Tem que selecionar um ano.")
            Return
        End If
        Me.Close()
        Me.Dispose()
        ' Sel carries that position Key; txtAno carries the year text.
        RaiseEvent PassaSeleccao(Me, CInt(cmbAno.SelectedValue), cmbAno.GetItemText(cmbAno.SelectedItem), CheckBox1.Checked)
    End Sub

    Public Event PassaSeleccao(sender As JEscolheAnoExportacao, Sel As Integer, txtAno As String, todas As Boolean)
End Class
