' Edits one trainee record and its link to a class (action) of the active project. PopulateForm
' must run first: it closes the form when no project is active, fills every lookup combo, applies
' the RGPD masking and, when given an existing trainee, copies its fields and class link into the
' controls. Identity data can also be pulled in without reloading, from the process-number lookup
' on Enter or from the search dialog through RecebeAluno. CmdGravar_Click validates, copies the
' controls back into _formando, saves it and then its class link, publishes a saved message and
' closes. The dirty-warning helper is wired at Load and kept off while the combos are being
' filled.
Imports ProjectosFSE.DAL
Imports InovarDal.DALIDENT
Imports ProjectosFSE.Domain.DAL
Imports ProjectosFSE.Domain.Factorys
Imports RGPD_UI
Imports MilaLia.Core
Imports MilaLia.Core.Extensions
Imports System.Web

Partial Public Class J_Formando
    Inherits MilaLia.Core.Web.FormBase
    ''' <summary>
    ''' Shared by loading the class link, saving it, the process-number lookup and postal-code
    ''' formatting.
    ''' </summary>
    Dim sFormando As New FormandosServices
    'Definicao dentro porque ha pesquisa de formando que faz updade no form sem precisar de recarregar tudo
    Dim _formando As Domain.DAL.Formando = Nothing
    ''' <summary>
    ''' Loaded only for an existing trainee. CmdGravar_Click creates one when it is still Nothing.
    ''' </summary>
    Dim _formandoNoCurso As FormandoEmAccao
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Created anew on each PopulateForm call and disposed in J_Formando_Disposed.
    ''' </summary>
    Dim _rgpdService As ControlsHidder

    ''' <summary>
    ''' With identFormando left as Nothing, the form stays in new-entry mode with the combo defaults
    ''' set by the Fill methods.
    ''' </summary>
    Public Sub PopulateForm(Optional ByVal identFormando As Domain.DAL.Formando = Nothing)
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        ' FillComboTurmas filters by the active project's key, so without a project the form
        ' closes and disposes itself before touching any control.
        If SessionData.ProjectoActivo Is Nothing Then
            Me.Close()
            Me.Dispose()
            Return
        End If

        _rgpdService = New ControlsHidder(SQL.GetConnectionString(MilaLia.Core.Shared.BdItem.NonNumericNGest))
        ' Warnings stay off while data sources and default selections are assigned. They are
        ' turned back on after the class combo is filled and before the trainee's values are
        ' copied in.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        ' Assigned before SetRGPD, which decides between resetting and masking by testing this
        ' field.
        _formando = identFormando
        ' This same condition makes txtProcesso_EnterKeyDown skip its lookup, so the identity
        ' fields are both read-only and never auto-filled in this mode.
        If ApplicationHelper.GetFromApplication().TemProfissional And SessionData.MedidaCorrente.Pk_Medida = 1 Then
            txtProcesso.Enabled = False
            txtNomeFormando.Enabled = False
            cmbTurma.Enabled = False
            cmbTipoDocIdentificacao.Enabled = False
            txtNumeroDocIdentificacao.Enabled = False
            txtDataNascimento.Enabled = False
            cmbSexo.Enabled = False
            cmbNacionalidade.Enabled = False
            cmbEscalaoRendimento.Enabled = False
            chkAbrangidoASE.Enabled = False
            txtMorada.Enabled = False
            txtCodigoPostal.Enabled = False
            txtTelefone.Enabled = False
            cmbHabilitacoes.Enabled = False
            dtpMatricula.Enabled = False
        End If
        FillComboNacionalidades()
        FillComboEscalaoRendimento()
        FillComboTiposDocumentosIdentificacao()
        FillComboHabilitacoes()
        FillComboSituacaoEmprego()
        FillComboSituacaoFormando()
        ' Cleared so a new trainee starts unchecked. An existing one overwrites it further down.
        chkAbrangidoASE.Checked = False
        cmbSexo.FillWithGenero()

        FillComboTurmas()
        dirtyWarning.SetWarningsToEnableTo(True)
        ' Runs before the early exits, so the masking is reset or applied even when the project
        ' has no classes.
        SetRGPD()
        If cmbTurma.Items.Count = 0 Then Exit Sub
        If _formando Is Nothing Then Exit Sub
        ' Looked up by trainee id and active project key. Its Fk_Accao later selects the class in
        ' cmbTurma.
        _formandoNoCurso = sFormando.GetLigacaoTurma(_formando.Id, SessionData.ProjectoActivo.Pk_Projecto)

        Dim ni As Integer = 0
        ' The combo value comes from the Pk_Nacionalidade of a Nacionalidade built from the stored
        ' key. ni keeps 0 only if that object is Nothing.
        Dim ndb As New Nacionalidade(_formando.Fk_Nacionalidade)
        If ndb IsNot Nothing Then
            ni = ndb.Pk_Nacionalidade
        End If
        cmbNacionalidade.SelectedValue = ni
        txtCodigoPostal.Text = _formando.CodigoPostal
        cmbEscalaoRendimento.SelectedValue = _formando.Fk_EscalaoRendimento
        cmbTipoDocIdentificacao.SelectedValue = _formando.Fk_TipoDocumentoIdentificacao
        cmbHabilitacoes.SelectedValue = _formando.Fk_Habilitacoes
        cmbSituacaoEmprego.SelectedValue = _formando.Fk_SituacaoEmprego
        cmbSituacaoFormando.SelectedValue = _formando.Fk_SituacaoFormando
        cmbTurma.SelectedValue = _formandoNoCurso.Fk_Accao
        cmbSexo.SelectedValue = _formando.Sexo
        ' Nullable dates and flags are applied only when set, leaving the control defaults
        ' otherwise.
        If _formando.DataMatricula.HasValue Then dtpMatricula.Value = _formando.DataMatricula
        chkAbrangidoASE.Checked = _formando.AbrangidoASE
        If _formando.Financiado.HasValue Then _
            ckbFinanciado.Checked = _formando.Financiado
        If _formando.ContribuicaoSegSocial.HasValue Then _
            ckbContribuicaoSegSocial.Checked = _formando.ContribuicaoSegSocial

        txtProcesso.Text = _formando.Processo
        txtNomeFormando.Text = _formando.Nome
        txtNumeroDocIdentificacao.Text = _formando.NumeroDocumentoIdentificacao
        txtDataNascimento.Text = _formando.DataNascimento
        txtNiss.Text = _formando.NISS
        ' CmdGravar_Click stores 1 Jan 1900 when the situation text is not a date. Years of 1900
        ' or earlier therefore leave the masked field empty; for example, 01/01/1900 shows
        ' nothing.
        If _formando.DataSituacao.HasValue AndAlso _formando.DataSituacao.Value.Year > 1900 Then _
            mskDataSituacao.Text = _formando.DataSituacao.To_ddmmyyyy_ZeroPadded

        'Precisa retornar na forma de computador de modo a poder escolher o ponto do formulario
        Dim vart As Object
        ' Reads back the class chosen just above and fetches it to fill the course and action
        ' numbers, as cmbTurma_SelectedIndexChanged does on a user change.
        vart = cmbTurma.SelectedValue
        Dim ac As Accao = New AccoesServices().GetTurma(vart)
        txtNumeroAccao.Text = ac.NumeroAccao
        txtNumeroCurso.Text = ac.NumeroCurso
        txtMorada.Text = _formando.Residencia
        txtCodigoPostal.Text = _formando.CodigoPostal
        txtTelefone.Text = _formando.Telefone
        txtEmail.Text = _formando.Email
        txtNAgregado.Text = _formando.NumPessoasAgregado


        txtNib.Text = _formando.NIB
        txtSwiftBic.Text = _formando.SwiftBIC
        txtIBAN.Text = _formando.IBAN
        txtObs.Text = _formando.Observacoes
    End Sub
    ''' <summary>
    ''' For a new trainee the hidden content is reset. Otherwise it builds a log entity from the
    ''' trainee's name, NIF, document number and process, and wraps it with the current user's name,
    ''' type, id, caller IP and the window name. ControlsHidder then hides pnlDados, with the log
    ''' attached through LogConfig.ComDetalhesAutomaticos.
    ''' </summary>
    Private Sub SetRGPD()
        If _formando Is Nothing Then
            _rgpdService.Reset()
            Return
        End If
        Dim meMember As System.Web.Security.MembershipUser = System.Web.Security.Membership.GetUser(
        UserSession.GetFromSession.IDUtilizadorPrograma)

        'false em modo SSO, porque ai nao ha inovarprofissional paralelo
        Dim temacessoProfissional As Boolean = UserSession.GetFromSession.IDUtilizadorPrograma <> 0
        Dim detailsFormando As New MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade(_formando.Nome,
                                                     _formando.NIF,
                                                     "", "", "",
                                                     _formando.NumeroDocumentoIdentificacao,
                                                     10,
                                                     _formando.Processo.ToString, "", 10)
        Dim rgpdLog As MembershipRolesProfiles.RGPD.RGPD_Log = RGPD_Helper.BuildLog(
        UserSession.GetFromSession.NomeUtilizador,
            UserSession.GetFromSession.NomeTipoUtilizadorPrograma,
            UserSession.GetFromSession.IDUtilizadorPrograma,
            MilaLia.Core.Web.Extensions.UI.General.GetCallerIP(Me),
            "JanelaFormando", detailsFormando)
        _rgpdService.HideContent(temacessoProfissional, Me.pnlDados, Me, 60, LogConfig.ComDetalhesAutomaticos(rgpdLog), ButtonConfig.LargeRightAligned())
    End Sub
    ''' <summary>
    ''' The display text joins CodigoFSE and Designacao with " - ", while the value is
    ''' Pk_SituacaoEmprego. A new trainee starts with value 7 selected.
    ''' </summary>
    Private Sub FillComboSituacaoEmprego()
        Dim dtSit As New DataTable
        dtSit.Columns.Add("Pk_Situacao", GetType(Int32))
        dtSit.Columns.Add("Designacao", GetType(String))
        dtSit.AcceptChanges()
        Dim situacoes As New SituacaoEmpregoCollection
        situacoes.Load()
        For Each sp As SituacaoEmprego In situacoes
            dtSit.Rows.Add(sp.Pk_SituacaoEmprego, sp.CodigoFSE & " - " & sp.Designacao)
            dtSit.AcceptChanges()
        Next
        cmbSituacaoEmprego.DisplayMember = "Designacao"
        cmbSituacaoEmprego.ValueMember = "Pk_Situacao"
        cmbSituacaoEmprego.DataSource = dtSit
        cmbSituacaoEmprego.SelectedValue = 7
    End Sub
    ''' <summary>
    ''' The value column is named Pk_EscalaoRendimento but holds CodigoFSE. So the saved
    ''' Fk_EscalaoRendimento is a code value, and PopulateForm matches it against codes. Selecting
    ''' -1 leaves nothing chosen unless some code equals -1.
    ''' </summary>
    Private Sub FillComboEscalaoRendimento()
        Dim dtSit As New DataTable
        dtSit.Columns.Add("Pk_EscalaoRendimento", GetType(Int32))
        dtSit.Columns.Add("Designacao", GetType(String))
        dtSit.AcceptChanges()
        Dim situacoes As New EscalaoRendimentoCollection
        situacoes.Load()
        For Each sp As EscalaoRendimento In situacoes
            dtSit.Rows.Add(sp.CodigoFSE, sp.CodigoFSE & " - " & sp.Designacao)
            dtSit.AcceptChanges()
        Next
        cmbEscalaoRendimento.DisplayMember = "Designacao"
        cmbEscalaoRendimento.ValueMember = "Pk_EscalaoRendimento"
        cmbEscalaoRendimento.DataSource = dtSit
        cmbEscalaoRendimento.SelectedValue = -1
    End Sub
    ''' <summary>
    ''' Column names come from TipoDocumentoIdentificacao.Columns, matching the DataTable produced
    ''' by ToDataTable. SelectedIndex -1 clears the selection.
    ''' </summary>
    Private Sub FillComboTiposDocumentosIdentificacao()
        Dim tipos As New TipoDocumentoIdentificacaoCollection
        tipos.Load()
        Dim dt As DataTable = tipos.ToDataTable
        cmbTipoDocIdentificacao.DisplayMember = TipoDocumentoIdentificacao.Columns.Designacao
        cmbTipoDocIdentificacao.ValueMember = TipoDocumentoIdentificacao.Columns.Pk_TipoDocumentoIdentificacao
        cmbTipoDocIdentificacao.DataSource = dt
        cmbTipoDocIdentificacao.SelectedIndex = -1

    End Sub
    ''' <summary>
    ''' Bound through a DataView sorted on Designacao by UtilService.SortDataTable, so the list
    ''' order differs from load order.
    ''' </summary>
    Private Sub FillComboNacionalidades()
        Dim nacionalidades As New NacionalidadeCollection
        nacionalidades.Load()
        Dim dv As DataView = UtilService.SortDataTable(nacionalidades.ToDataTable,
                                                       Nacionalidade.Columns.Designacao,
                                                       True)
        cmbNacionalidade.DisplayMember = Nacionalidade.Columns.Designacao
        cmbNacionalidade.ValueMember = Nacionalidade.Columns.Pk_Nacionalidade
        cmbNacionalidade.DataSource = dv
        cmbNacionalidade.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' A new trainee starts with value 4 selected.
    ''' </summary>
    Private Sub FillComboHabilitacoes()
        Dim cols As New HabilitacoesCollection
        cols.Load()
        Dim dt As DataTable = cols.ToDataTable
        cmbHabilitacoes.DisplayMember = Habilitacoes.Columns.Designacao
        cmbHabilitacoes.ValueMember = Habilitacoes.Columns.Pk_Habilitacoes
        cmbHabilitacoes.DataSource = dt
        cmbHabilitacoes.SelectedValue = 4
    End Sub
    ''' <summary>
    ''' Same code-plus-name display as the other situation combos. No default selection is set here.
    ''' </summary>
    Private Sub FillComboSituacaoFormando()
        Dim dtSit As New DataTable
        dtSit.Columns.Add("Pk_SituacaoFormando", GetType(Int32))
        dtSit.Columns.Add("Designacao", GetType(String))
        dtSit.AcceptChanges()
        Dim situacoesPr As New SituacaoFormandoCollection
        situacoesPr.Load()
        For Each sp As SituacaoFormando In situacoesPr
            dtSit.Rows.Add(sp.Pk_SituacaoFormando, sp.CodigoFSE & " - " & sp.Designacao)
            dtSit.AcceptChanges()
        Next
        cmbSituacaoFormando.DisplayMember = "Designacao"
        cmbSituacaoFormando.ValueMember = "Pk_SituacaoFormando"
        cmbSituacaoFormando.DataSource = dtSit
    End Sub
    ''' <summary>
    ''' Lists only actions whose Fk_Projecto is the active project. The value column named Pk_Curso
    ''' holds Pk_Accao, and CmdGravar_Click stores it as the link's Fk_Accao.
    ''' </summary>
    Private Sub FillComboTurmas()
        Dim dtSit As New DataTable
        dtSit.Columns.Add("Pk_Curso", GetType(Int32))
        dtSit.Columns.Add("Designacao", GetType(String))
        dtSit.AcceptChanges()
        Dim situacoesPr As New AccaoCollection
        situacoesPr = situacoesPr _
            .Where(Accao.Columns.Fk_Projecto, SessionData.ProjectoActivo.Pk_Projecto) _
            .Load()
        For Each sp As Accao In situacoesPr
            dtSit.Rows.Add(sp.Pk_Accao, sp.DesignacaoTurma)
        Next
        cmbTurma.DisplayMember = "Designacao"
        cmbTurma.ValueMember = "Pk_Curso"
        cmbTurma.DataSource = dtSit
        cmbTurma.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Messages accumulate before a single warning. For example, an empty process and an empty name
    ''' produce two lines in one message, and nothing is saved.
    ''' </summary>
    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        Dim erros As String = ""

        If txtProcesso.Text = "" Then erros = "Não introduziu o processo!" & vbCrLf
        If cmbTurma.SelectedValue Is Nothing Then erros &= "Não escolheu a turma!" & vbCrLf
        If txtNomeFormando.Text = "" Then erros &= "Não introduziu o nome do formando!"
        If erros <> "" Then
            MyMsg.W(erros)
            Exit Sub
        End If

        If _formando Is Nothing Then _formando = New Domain.DAL.Formando
        _formando.Processo = txtProcesso.Text
        _formando.Nome = txtNomeFormando.Text
        _formando.Fk_TipoDocumentoIdentificacao = cmbTipoDocIdentificacao.SelectedValue
        _formando.NumeroDocumentoIdentificacao = txtNumeroDocIdentificacao.Text
        _formando.DataNascimento = txtDataNascimento.Text
        _formando.Sexo = cmbSexo.SelectedValue
        ' The nullable cast stores Nothing when no nationality is selected, instead of a number.
        _formando.Fk_Nacionalidade = CType(cmbNacionalidade.SelectedValue, Int32?)
        _formando.Fk_EscalaoRendimento = cmbEscalaoRendimento.SelectedValue
        ' Text that IsDate rejects becomes 1 Jan 1900, the value PopulateForm treats as empty.
        If IsDate(mskDataSituacao.Text) Then _formando.DataSituacao = CDate(mskDataSituacao.Text) Else _formando.DataSituacao = New Date(1900, 1, 1)
        _formando.AbrangidoASE = chkAbrangidoASE.Checked
        _formando.Financiado = ckbFinanciado.Checked
        _formando.ContribuicaoSegSocial = ckbContribuicaoSegSocial.Checked
        _formando.Residencia = txtMorada.Text
        _formando.CodigoPostal = txtCodigoPostal.Text
        _formando.Telefone = txtTelefone.Text
        _formando.Fk_Habilitacoes = cmbHabilitacoes.SelectedValue
        _formando.Fk_SituacaoEmprego = cmbSituacaoEmprego.SelectedValue
        _formando.Fk_SituacaoFormando = cmbSituacaoFormando.SelectedValue
        _formando.Email = txtEmail.Text
        _formando.NumPessoasAgregado = Utils.CInteger(txtNAgregado.Text)

        _formando.NIB = txtNib.Text
        _formando.IBAN = txtIBAN.Text
        _formando.SwiftBIC = txtSwiftBic.Text
        _formando.Observacoes = txtObs.Text

        ' The returned object replaces _formando because its Id is needed for the class link
        ' below.
        _formando = FormandoFactory.Save(_formando)

        ' The link is saved after the trainee so that Fk_Formando refers to a stored id. An
        ' existing link is updated rather than duplicated.
        If _formandoNoCurso Is Nothing Then _
            _formandoNoCurso = New FormandoEmAccao
        If cmbTurma.SelectedValue IsNot Nothing Then
            _formandoNoCurso.Fk_Formando = _formando.Id
            _formandoNoCurso.Fk_Accao = cmbTurma.SelectedValue
            sFormando.SaveLigacaoFormando(_formandoNoCurso)
        End If
        ' Subscribers of WeakReferenceBus receive FormandoSaved carrying this form's SessionId
        ' before the form closes.
        Bus.WeakReferenceBus.Instance.Publish(New Message.FormandoSaved(Me.SessionId))
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub cmbTurma_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTurma.SelectedIndexChanged
        'Precisa retornar na forma de computador de modo a poder escolher o ponto do formulario
        Dim vart As Integer
        ' Assigning the Object SelectedValue to an Integer gives 0 when nothing is selected.
        vart = cmbTurma.SelectedValue
        Dim ac As Accao = New AccoesServices().GetTurma(vart)
        txtNumeroCurso.Text = ac.NumeroCurso
        txtNumeroAccao.Text = ac.NumeroAccao
    End Sub
    ''' <summary>
    ''' Runs only outside the mode that disables the identity fields. " 0123 " is trimmed and parsed
    ''' to 123, then passed on as "123". Non-numeric text, or no record found, gives a warning. A
    ''' record with Pk_IdentAluno 0 leaves the controls unchanged.
    ''' </summary>
    Private Sub txtProcesso_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcesso.EnterKeyDown
        Dim ida As IdentAluno
        If Trim(txtProcesso.Text) <> "" Then
            Dim temGestaoMedida As Boolean = (SessionData.MedidaCorrente.Pk_Medida = 1)
            Dim temacessoProfissional As Boolean = ApplicationHelper.GetFromApplication().TemProfissional
            'false em modo SSO, porque ai nao ha inovarprofissional paralelo
            If Not (temGestaoMedida And temacessoProfissional) Then
                Dim nProcesso As Integer
                If Not Integer.TryParse(Trim(txtProcesso.Text), nProcesso) Then MyMsg.W("Numero de processo inválido!") : Exit Sub
                ida = sFormando.GetIdentificacaoAlunoPorProcesso(CStr(nProcesso))
                If ida Is Nothing Then MyMsg.W("Numero de processo inválido!") : Exit Sub
                If ida.Pk_IdentAluno <> 0 Then
                    txtNomeFormando.Text = ida.Nome
                    txtDataNascimento.Text = ida.Nascimento
                    cmbSexo.SelectedValue = ida.Sexo
                    cmbNacionalidade.SelectedValue = ida.Id_Nacionalidade
                    txtMorada.Text = ida.Residencia
                    Dim cp As New InovarProfissionalDAL.DAL.T_Codigos_Postai(ida.Id_Codigo_Postal)
                    ' The postal code is shown as Codigo, a space, CP3, " - ", then Localidade.
                    txtCodigoPostal.Text = cp.Codigo + " " + cp.CP3 + " - " + cp.Localidade
                    txtTelefone.Text = ida.TELEFONE1
                    cmbTipoDocIdentificacao.SelectedValue = ida.Id_TipoDocIdent
                    txtNumeroDocIdentificacao.Text = ida.Bi
                    txtEmail.Text = ida.Email
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' The search is limited to the active project, and the chosen student comes back through
    ''' RecebeAluno.
    ''' </summary>
    Private Sub btnPesquisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisa.Click
        Dim f As New PesquisaAluno
        f.PopulateForm(AddressOf RecebeAluno, SessionData.ProjectoActivo.Pk_Projecto, True)
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the same identity fields as the Enter lookup except the email. The postal-code text
    ''' comes from sFormando.GetCodigoPostal.
    ''' </summary>
    Private Sub RecebeAluno(f As PesquisaAluno.AlunoWrapper)
        txtProcesso.Text = f.Processo
        txtNomeFormando.Text = f.NomeFormando
        txtDataNascimento.Text = f.DataNascimento
        cmbSexo.SelectedValue = f.Sexo
        cmbNacionalidade.SelectedValue = f.Nacionalidade
        txtMorada.Text = f.Morada
        cmbTipoDocIdentificacao.SelectedValue = f.TipoDocIdentificacao
        txtNumeroDocIdentificacao.Text = f.NumeroDocIdentificacao
        txtTelefone.Text = f.Telefone
        Dim sCP As String = sFormando.GetCodigoPostal(f.CodigoPostal)
        txtCodigoPostal.Text = sCP
    End Sub
    ''' <summary>
    ''' The RGPD service exists only after PopulateForm, hence the Nothing check.
    ''' </summary>
    Private Sub J_Formando_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If _rgpdService IsNot Nothing Then _
            _rgpdService.Dispose()
    End Sub
    ''' <summary>
    ''' CmdGravar is the control flagged by the warning. Dirty handlers are attached across this
    ''' form's controls.
    ''' </summary>
    Private Sub J_Formando_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    ''' <summary>
    ''' Needs an existing trainee, because the value is saved straight onto _formando. The Using
    ''' block disposes the dialog once it closes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If _formando Is Nothing Then MyMsg.W("Grave primeiro o formando!") : Exit Sub
        Using f As New J4Semanas
            f.Populate(_formando.Value4Semanas, AddressOf Save4S)
            f.ShowDialog()
        End Using
    End Sub
    ''' <summary>
    ''' Saves immediately, independent of CmdGravar, and keeps the returned object so later saves
    ''' build on it.
    ''' </summary>
    Private Sub Save4S(v As String)
        _formando.Value4Semanas = v
        _formando = FormandoFactory.Save(_formando)
    End Sub

End Class
