' Dialog that collects a date, cost centre, MEFF, folio and analytic cost lines, then hands them
' to its caller through the CentroCustosSelecionado event. PopulateForm must run first, because it
' creates the DTOAnalitica that btCC_Click and btnGuardar_Click use and it fills all three combos.
' Changing the date, by pressing Enter or by leaving the box, refills the cost centre and folio
' lists for the new year. The analytic lines come back from a child dialog through RecebeSelecao,
' and saving checks each field in turn before closing the form and raising the event.
Imports ContabilidadeDAL.DAL.ContabilidadeAnaliticaService
Imports ContabilidadeDAL.DAL
Imports ContabilidadeDAL.DALDTOs
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.DAL

Public Class JNewEscolheCentroDeCustos

    ''' <summary>
    ''' Id is 0 when no cost centre was chosen, and the last argument is the folio key.
    ''' </summary>
    Public Event CentroCustosSelecionado(ByVal Id As Integer, ByVal data As DateTime, ByVal fkMEFF As Integer, dAnalitica As DTOAnalitica, idFolio As Integer)

    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Stays Nothing until PopulateForm runs, and RecebeSelecao replaces the whole object.
    ''' </summary>
    Dim dAnalitica As DTOAnalitica

    Public Sub PopulateForm()

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()


        dAnalitica = New DTOAnalitica()
        dAnalitica.Data = Now.Date

        PreencheCombo(Now.Date)

        PreencheComboComMEFFs()

        mskData.Text = Now.Date.To_ddmmyyyy_ZeroPadded

        PreencheFolio()

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    ''' <summary>
    ''' Folios in list(True) come first, then a separator row with key 0, then list(False); save
    ''' rejects key 0 and an empty selection.
    ''' </summary>
    Private Sub PreencheFolio()
        Dim dtDados As New DataTable
        dtDados.Columns.Add("key", GetType(Integer))
        dtDados.Columns.Add("val", GetType(String))
        dtDados.AcceptChanges()

        ' CDate throws on text that is not a date, so every caller checks IsDate first or, as in
        ' PopulateForm, has just written a valid date.
        Dim data = CDate(mskData.Text)

        Dim list = New FSEService().GetFolios(data.Year)

        For Each item In list(True)
            dtDados.Rows.Add(item.Key, item.Value)
        Next

        dtDados.Rows.Add(0, "--")

        For Each item In list(False)
            dtDados.Rows.Add(item.Key, item.Value)
        Next

        cmbFolio.DataSource = dtDados.DefaultView
        cmbFolio.DisplayMember = "val"
        cmbFolio.ValueMember = "key"

        ' Clearing the selection makes the user pick a folio explicitly.
        cmbFolio.SelectedIndex = -1
    End Sub

    Private Sub PreencheComboComMEFFs()
        Dim idProjecto = SessionData.ProjectoActivo.Pk_Projecto

        Dim dtDados As New DataTable
        dtDados.Columns.Add("key", GetType(Integer))
        dtDados.Columns.Add("val", GetType(String))
        dtDados.AcceptChanges()

        Dim list = New DocumentosServices().GetMEFFsDoProjecto(idProjecto)

        For Each item In list
            dtDados.Rows.Add(item.Pk_MEFF, item.Designacao)
        Next

        cmbMEFF.DataSource = dtDados.DefaultView
        cmbMEFF.DisplayMember = "val"
        cmbMEFF.ValueMember = "key"

        ' Preselects the project's last MEFF from the list just bound.
        cmbMEFF.SelectedValue = New MEFFService().GetMEFFUltimoMEFFDoProjecto(idProjecto).Pk_MEFF
    End Sub

    Private Sub PreencheCombo(data As DateTime)

        ' The switch is at 2018, so a 2017 date shows POC and a 2018 date shows SNC.
        grpBoxCC.Text = If(data.Year >= 2018, "Centro de custos SNC (obrigatório)", "Centro de custos POC (obrigatório)")
        btCC.Text = If(data.Year >= 2018, "Centro de custos SNC", "Centro de custos POC")

        Dim dtDados As New DataTable

        ' Without Inovar Contabilidade the combo gets an empty table, SelectedValue stays Nothing,
        ' and save sends 0.
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade() Then
            Dim lstCC = New CentroCustosService().GetCentroCustos(1, data.Year)

            dtDados.Columns.Add("ID", GetType(Integer))
            dtDados.Columns.Add("CentroCustos", GetType(String))
            dtDados.AcceptChanges()

            ' The row with ID 0 lets the cost centre be left empty from 2016 on; save then passes 0.
            dtDados.Rows.Add(0, "")

            For Each cc In lstCC
                dtDados.Rows.Add(cc.PK_CentroCustos, cc.Nome_CentroCustos)
            Next
        End If
        cmbCC.DataSource = dtDados.DefaultView
        cmbCC.DisplayMember = "CentroCustos"
        cmbCC.ValueMember = "ID"
    End Sub


    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        If Not IsDate(mskData.Text) Then
            MyMsg.W("A data é inválida!")
            Exit Sub
        End If

        Dim data = CDate(mskData.Text)

        ' The checks run in this order, and the first one that fails shows a warning and stops the
        ' save.
        If True = New FSEService().ChekMesBloqueadoParaFSE(data.Year, data.Month) Then
            MyMsg.W("Mês bloqueado no programa Inovar Contabilidade!")
            Exit Sub
        End If

        ' A cost centre is required only for dates before 2016.
        If data.Year < 2016 Then
            If cmbCC.SelectedValue Is Nothing OrElse CInt(cmbCC.SelectedValue) = 0 Then
                MyMsg.W("Tem que selecionar um centro de custos!")
                Exit Sub
            End If
        End If

        If cmbMEFF.SelectedValue Is Nothing Then
            MyMsg.W("Tem que selecionar um MEFF!")
            Exit Sub
        End If

        If Not dAnalitica.GetLinhasInfoAnalitica.Any Then
            MyMsg.W("Tem que escolher um centro de custos POC!")
            Exit Sub
        End If

        ' Key 0 is the "--" separator row from PreencheFolio.
        If cmbFolio.SelectedValue Is Nothing OrElse cmbFolio.SelectedValue = 0 Then
            MyMsg.W("Tem que selecionar um fólio!")
            Exit Sub
        End If

        ' An empty selection becomes 0, which is allowed from 2016 on.
        Dim idCC As Integer = If(cmbCC.SelectedValue Is Nothing, 0, CInt(cmbCC.SelectedValue))

        Me.Close()
        Me.Dispose()

        RaiseEvent CentroCustosSelecionado(idCC, data, CInt(cmbMEFF.SelectedValue), dAnalitica, CInt(cmbFolio.SelectedValue))
    End Sub


    ''' <summary>
    ''' Only the combo lists follow the date here; dAnalitica.Data is updated in btCC_Click.
    ''' </summary>
    Private Sub mskData_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles mskData.EnterKeyDown
        If Not IsDate(mskData.Text) Then
            MyMsg.W("A data é inválida!")
            Exit Sub
        End If

        Dim data = CDate(mskData.Text)

        PreencheCombo(data)

        PreencheFolio()
    End Sub

    Private Sub mskData_LostFocus(sender As Object, e As EventArgs) Handles mskData.LostFocus
        If Not IsDate(mskData.Text) Then
            MyMsg.W("A data é inválida!")
            Exit Sub
        End If

        Dim data = CDate(mskData.Text)

        PreencheCombo(data)

        PreencheFolio()
    End Sub

    ''' <summary>
    ''' btnGuardar is the control used for the dirty warning, and the whole form is watched for
    ''' changes.
    ''' </summary>
    Private Sub JEscolheCentroDeCustos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Styler.ForceApply(Me)
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub

    Private Sub btCC_Click(sender As Object, e As EventArgs) Handles btCC.Click
        If Not IsDate(mskData.Text) Then
            MyMsg.W("A data é inválida!")
            Exit Sub
        End If

        Dim data = CDate(mskData.Text)

        ' Gives the child dialog the date currently typed.
        dAnalitica.Data = data


        ' Months September to December keep their year and January to August count as the previous
        ' year: October 2019 gives 2019 and JSelecaoPlanoAnalitico, while March 2019 gives 2018
        ' and JSelLancamentoAnalitico.
        Dim ano = data.Year

        If Not data.Month.IsIn(9, 10, 11, 12) Then
            ano -= 1
        End If

        If ano >= 2019 Then
            Dim newSelPlanoFrm = New JSelecaoPlanoAnalitico
            newSelPlanoFrm.PopulateForm(dAnalitica, TipoCusto.POC, False)
            AddHandler newSelPlanoFrm.SelecionouDados, AddressOf RecebeSelecao
            newSelPlanoFrm.ShowDialog()
        Else
            Dim newSelLancAnalFrm = New JSelLancamentoAnalitico
            newSelLancAnalFrm.PopulateForm(dAnalitica, TipoCusto.POC)
            AddHandler newSelLancAnalFrm.SelecionouDados, AddressOf RecebeSelecao
            newSelLancAnalFrm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Green marks that analytic lines exist; the colour is not reset here, so it stays green after
    ''' a later empty selection.
    ''' </summary>
    Private Sub RecebeSelecao(DadosAnalitica As DTOAnalitica, HouveAlteracoes As Boolean)
        dAnalitica = DadosAnalitica

        If dAnalitica.GetLinhasInfoAnalitica().Any Then
            grpBoxCC.ForeColor = Drawing.Color.Green
        End If
    End Sub

End Class
