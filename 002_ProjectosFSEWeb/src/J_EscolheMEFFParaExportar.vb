Imports Gizmox.WebGUI.Forms

''' <summary>
''' Pop-up that exports to Excel the expense documents (the FSE04 list) of the MEFF chosen among
''' those of the active project.
''' </summary>
Public Class J_EscolheMEFFParaExportar

    Public Sub PopulateForm()
        PreencheComboComMEFFs()
    End Sub

    Private Sub PreencheComboComMEFFs()
        Dim Pk_Projecto As Integer = SessionData.ProjectoActivo.Pk_Projecto

        Dim lista As New DataTable
        lista.Columns.Add("key", GetType(Integer))
        lista.Columns.Add("val", GetType(String))
        lista.AcceptChanges()

        For Each l As ProjectosFSE.DAL.MEFF In New ProjectosFSE.DAL.DocumentosServices().GetMEFFsDoProjecto(Pk_Projecto)
            lista.Rows.Add(l.Pk_MEFF, l.Designacao)
        Next

        cmbMEFF.DataSource = lista.DefaultView
        cmbMEFF.DisplayMember = "val"
        cmbMEFF.ValueMember = "key"
        ' Preselects the project's latest MEFF.
        cmbMEFF.SelectedValue = New ProjectosFSE.DAL.MEFFService().GetMEFFUltimoMEFFDoProjecto(Pk_Projecto).Pk_MEFF
    End Sub

    Private Sub btnExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportar.Click
        ' With no MEFF in the list, nothing is exported and the pop-up stays open.
        If cmbMEFF.SelectedValue Is Nothing Then Exit Sub

        Dim docs = New ProjectosFSE.DAL.DocumentosServices().GetDocumentosDoMEFF(SessionData.ProjectoActivo.Pk_Projecto, cmbMEFF.SelectedValue)
        Dim dt As DataTable = New ProjectosFSE.DAL.ReportsServices().ImprimeFSE04(docs.GetList(), ApplicationHelper.GetFromApplication.NomeEscola)

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            MyMsg.W("Não existem dados para exportar.")
            Exit Sub
        End If

        Dim p As New JPrint With {.Visible = False}
        Me.Controls.Add(p)
        p.Print(dt.ExportToExcel, "Documentos MEFF " & cmbMEFF.Text.Replace("/", "-") & ".xls", MilaLia.Core.Shared.DownloadContentType.Excel)

        Me.Close()
        Me.Dispose()
    End Sub

End Class
