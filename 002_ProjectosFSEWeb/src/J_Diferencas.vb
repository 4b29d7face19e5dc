' Shows the total imputed value of already saved documents for a chosen month, year and MEFF of
' the session's active project. PopulateForm loads the project's documents into the shared sD
' instance and then fills the three combo boxes. The button handler passes the selections to that
' same instance. It then sums the returned values, shows the total and writes a log entry.
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web.Style

Public Class J_Diferencas
    Inherits MilaLia.Core.Web.FormBase

    ''' <summary>
    ''' Shared by PopulateForm, which loads documents into it, and the click handler, which queries
    ''' it afterwards.
    ''' </summary>
    Private sD As New DetetarDiferencaEntreDocumentos

    Public Sub PopulateForm()
        Styler.ForceApply(Me)
        sD.CarregaDocumentosDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)
        PreencheAnos()
        PreencheMeses()
        PreencheMEFFs()
    End Sub

#Region "Controlos"

    Private Sub PreencheAnos()
        Dim dt As New DataTable
        dt.Columns.Add("Pk", GetType(Integer))
        dt.Columns.Add("Nome", GetType(Integer))
        dt.AcceptChanges()

        ' Inclusive range of years; a project running from 2019 to 2021 gives rows 2019, 2020 and
        ' 2021.
        For i As Integer = SessionData.ProjectoActivo.DataInicio.Year To SessionData.ProjectoActivo.DataFim.Year
            dt.Rows.Add(i, i)
        Next

        cmbAno.DataSource = dt.DefaultView
        cmbAno.DisplayMember = "Nome"
        cmbAno.ValueMember = "Pk"
        ' Starts with no year selected, so the click handler returns until the user picks one.
        cmbAno.SelectedIndex = -1
    End Sub

    Private Sub PreencheMeses()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        For Each m In New BDConnFunctionsDocFormador().CarregarMesesDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)
            dt.Rows.Add(m.NumMes, m.Mes)
        Next

        cmbMes.DataSource = dt.DefaultView
        cmbMes.DisplayMember = "Value"
        cmbMes.ValueMember = "ID"
        cmbMes.SelectedIndex = -1
    End Sub

    Private Sub PreencheMEFFs()
        Dim mfc = New DocumentosServices().GetMEFFsDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)

        ' With no MEFFs, the user is warned and the combo is left without data.
        If mfc.Count = 0 Then
            MyMsg.W("Não existem MEFF's para este projecto!")
            Return
        End If

        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        Dim idMEFF = 0
        Dim i = 0

        For Each meff As MEFF In mfc
            i += 1
            dt.Rows.Add(meff.Pk_MEFF, meff.Designacao)
            dt.AcceptChanges()
            ' True only on the last item, so a project with MEFF keys 4, 7 and 9 preselects 9.
            If i = mfc.Count Then
                idMEFF = meff.Pk_MEFF
            End If
        Next

        cmbMEFF.DisplayMember = "Value"
        cmbMEFF.ValueMember = "Key"
        cmbMEFF.DataSource = dt
        cmbMEFF.SelectedValue = idMEFF
    End Sub

#End Region

    Private Sub btDoLeStuff_Click(sender As Object, e As EventArgs) Handles btDoLeStuff.Click
        ' All three selections are required before querying.
        If cmbMes.SelectedValue Is Nothing OrElse cmbAno.SelectedValue Is Nothing OrElse cmbMEFF.SelectedValue Is Nothing Then
            Return
        End If
        Dim lst = sD.DaDocumentosJaGuardados(CInt(cmbMes.SelectedValue), CInt(cmbAno.SelectedValue), SessionData.ProjectoActivo.Fk_Medida, CInt(cmbMEFF.SelectedValue), ApplicationHelper.GetFromApplication().SincronizaHorasNaoLectivas)
        ' An empty list leaves the total at 0.
        Dim total = 0.0
        For Each doc In lst
            total += doc.ValorImputado
        Next
        lblValor.Text = CStr(total)

        LogService.SaveLog(UserSession.GetFromSession.NomeUtilizador, "1fd27917-300d-4946-81ff-8278a6d9d346", "Criação de documentos com as diferenças.")
    End Sub
End Class
