' Lets the user pick a school year within the active project's dates and passes the chosen start
' year to listeners. Call PopulateForm before showing the form; OK checks for a selection, closes
' the form, then raises PassaSeleccao.
Imports MilaLia.Core.Web.Style

Public Class JEscolheAnoLetivo
    Inherits MilaLia.Core.Web.FormBase
    Public Event PassaSeleccao(sender As JEscolheAnoLetivo, Sel As Integer)

    Public Sub PopulateForm()
        Styler.ForceApply(Me)
        Dim DT As New DataTable

        DT.Columns.Add("Key", GetType(Integer))
        DT.Columns.Add("Value", GetType(String))
        DT.AcceptChanges()

        Dim anoInicio = SessionData.ProjectoActivo.DataInicio.Year
        Dim anoFim = SessionData.ProjectoActivo.DataFim.Year
        ' A project running 2020 to 2023 yields 2020/2021, 2021/2022 and 2022/2023; a project
        ' within one calendar year yields no rows.
        For ano = anoInicio To anoFim - 1
            DT.Rows.Add(ano, ano & "/" & ano + 1)
        Next
        DT.AcceptChanges()

        cmbAno.DataSource = DT.DefaultView
        cmbAno.DisplayMember = "Value"
        cmbAno.ValueMember = "Key"
        ' Starts with no selection, so the user must choose one before OK succeeds.
        cmbAno.SelectedIndex = -1

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If cmbAno.SelectedValue Is Nothing Then
            MyMsg.W("Tem que selecionar um ano.")
            Exit Sub
        End If

        Me.Close()
        Me.Dispose()

        ' Passes the Key column, the start year, such as 2021 for 2021/2022.
        RaiseEvent PassaSeleccao(Me, CInt(cmbAno.SelectedValue))

    End Sub

End Class
