' Form for adding or editing one Formador record. PopulateForm must run first: it fills the combos
' and, when given a record, the fields, then hides the personal data behind the RGPD control.
' Pressing Enter in txtProcesso can prefill the fields from an existing record or from personal
' data. CmdGravar copies the fields into _formador, saves it and, in add mode, the links to the
' ticked turmas, then publishes FormadorSaved and closes. _formador is the shared state: Nothing
' means add mode, and the Enter lookup can replace it with a stored record so that saving updates
' that record.
Imports MilaLia.Core
Imports MilaLia.Core.Bus
Imports MilaLia.Core.SQL
Imports MilaLia.Core.Shared
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Extensions.UI
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web.Message
Imports RGPD_UI

Public Class J_Formador
    Private sFormadores As New FormadoresServices
    Private FormadorJaExiste As Boolean = False
    ''' <summary>
    ''' Tracks unsaved edits; J_Formador_Load sets CmdGravar as the warning control and the whole
    ''' form as the watched area.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Passing Nothing puts the form in add mode; any other value is edited in place and is the
    ''' object CmdGravar later saves.
    ''' </summary>
    Sub PopulateForm(ByVal formador As Formador)
        Styler.ForceApply(Me)
        _formador = formador

        _rgpdService = New ControlsHidder(getConnectionString(BdItem.Contabilidade))

        ' Warnings stay off while the combos and fields are filled in code, and are turned back on
        ' just before SetRGPD.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' With the turma list hidden, CmdGravar neither asks for a turma nor saves turma links, so
        ' editing never changes them.
        If formador IsNot Nothing Then ' editar
            Me.ListaTurmas.Visible = False
            Me.lblTurma.Visible = False
        End If
        ' Here the medida comes from SessionData.MedidaCorrente, while CmdGravar and the Enter
        ' lookup read it from ProjectoActivo.Fk_Medida.
        If ApplicationHelper.GetFromApplication().TemProfissional And SessionData.MedidaCorrente.Pk_Medida = 1 Then
            Me.txtProcesso.Enabled = False
            Me.txtNomeFormador.Enabled = False
            Me.txtNumeroDocIdentificacao.Enabled = False
            Me.txtNif.Enabled = False
            Me.txtEmail.Enabled = False
            Me.txtTelefone.Enabled = False
        End If

        ' CAP fields start hidden. They appear for an existing record unless its vínculo is 1, and
        ' cmbVinculo_SelectedValueChanged shows them later for vínculo 2 or 3.
        Me.lblNCAP.Visible = False
        Me.lblValidadeCAP.Visible = False
        Me.txtValidadeCAP.Visible = False
        Me.txtNumeroCAP.Visible = False

        cmbTipo.FillWithTipoFormador()
        cmbTipo.SelectedValue = 1


        PreenchePaises()
        PreencheDisciplinas()
        FillComboVinculo()
        cmbIndependente.FillWithYesNo()
        ' Runs after FillComboVinculo, whose default vínculo 1 can make the change handler set
        ' cmbIndependente, so the default 2 set here is the value left.
        cmbIndependente.SelectedValue = 2

        dirtyWarning.SetWarningsToEnableTo(True)
        SetRGPD()

        If formador IsNot Nothing Then
            Me.lblNCAP.Visible = True
            Me.lblValidadeCAP.Visible = True
            Me.txtValidadeCAP.Visible = True
            Me.txtNumeroCAP.Visible = True
            ' Setting the vínculo can fire its change handler, which clears the CAP boxes and sets
            ' the independent choice. Both are therefore loaded from the record further down,
            ' after this line.
            cmbTipo.SelectedValue = formador.Tipo
            cmbVinculo.SelectedValue = formador.Fk_Vinculo
            If Me.cmbVinculo.SelectedValue = 1 Then
                Me.txtNumeroCAP.Visible = False
                Me.txtValidadeCAP.Visible = False
                Me.lblNCAP.Visible = False
                Me.lblValidadeCAP.Visible = False
            End If
            cmbIndependente.SelectedValue = formador.Independente
            txtProcesso.Text = formador.NumeroProcesso
            txtNomeFormador.Text = formador.Nome
            txtNumeroDocIdentificacao.Text = formador.NumeroDocumentoIdentificacao.ToString()
            txtNif.Text = formador.NIF.ToString()
            ' Nullable fields become empty text, so a missing CAP number shows as a blank box.
            txtNumeroCAP.Text = If(formador.NumeroCAP Is Nothing, "", formador.NumeroCAP.ToString())
            txtValidadeCAP.Text = If(formador.ValidadeCAP Is Nothing, "", formador.ValidadeCAP.ToString())
            txtMorada.Text = If(formador.Morada Is Nothing, "", formador.Morada.ToString())
            txtCodigoPostal.Text = If(formador.CodigoPostal Is Nothing, "", formador.CodigoPostal.ToString())
            txtTelefone.Text = If(formador.Telefone Is Nothing, "", formador.Telefone.ToString())
            txtEmail.Text = If(formador.Email Is Nothing, "", formador.Email.ToString())
            ' The country is matched by its display text, the same text CmdGravar stores in Pais.
            cmbPais.SelectedIndex = cmbPais.FindString(formador.Pais, 0)
        End If
    End Sub

    Private _formador As DAL.Formador
    Private _rgpdService As ControlsHidder

    ''' <summary>
    ''' A new record resets the control with nothing hidden. An existing one has pnlDados covered.
    ''' Revealing it is logged with the record's name, NIF and document number, and mustLog is True
    ''' only when the session user id is not 0.
    ''' </summary>
    Private Sub SetRGPD()

        If _formador Is Nothing Then
            _rgpdService.Reset()
        ElseIf _formador IsNot Nothing Then

            Dim utilizador = System.Web.Security.Membership.GetUser(UserSession.GetFromSession.IDUtilizadorPrograma)

            Dim mustLog = UserSession.GetFromSession().IDUtilizadorPrograma <> 0

            Dim log = New MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade(_formador.Nome, _formador.NIF, "", "", "", _formador.NumeroDocumentoIdentificacao, 10, "", "", 10)
            Dim logParameters As MembershipRolesProfiles.RGPD.RGPD_Log = RGPD_Helper.BuildLog(UserSession.GetFromSession().NomeUtilizador, UserSession.GetFromSession().NomeTipoUtilizadorPrograma, UserSession.GetFromSession().IDUtilizadorPrograma, MilaLia.Core.Web.Extensions.UI.General.GetCallerIP(Me), "JanelaFormador", log)

            _rgpdService.HideContent(
                mustLog,
                pnlDados,
                Me,
                Me.Height,
                LogConfig.ComDetalhesAutomaticos(logParameters),
                ButtonConfig.LargeRightAligned(0, 0))

        End If

    End Sub
    ''' <summary>
    ''' Loads the active project's turmas, showing DesignacaoTurma with Pk_Accao as value. A failure
    ''' is not reported and leaves the list empty, and then adding is blocked by the "at least one
    ''' turma" check.
    ''' </summary>
    Private Sub PreencheDisciplinas()
        Try
            Dim turmas As DataTable = sFormadores.GetDTTurmasDoProjectoParaUtilizador(SessionData.ProjectoActivo.Pk_Projecto)
            ListaTurmas.DisplayMember = Accao.Columns.DesignacaoTurma
            ListaTurmas.ValueMember = Accao.Columns.Pk_Accao
            ListaTurmas.DataSource = turmas
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FillComboVinculo()
        Dim col As New VinculoCollection
        col.Load()
        ' The combo value is the CodigoFSE code, so the 1, 2 and 3 tested elsewhere are those
        ' codes, not row keys.
        cmbVinculo.FillWith(Vinculo.Columns.Designacao, Vinculo.Columns.CodigoFSE, col.ToDataTable)
        cmbVinculo.SelectedValue = 1
    End Sub
    'guardar formador
    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        Dim ehEdicao As Boolean = True
        Dim pksTurmasInseridos As New List(Of Integer)


        ' Only in add mode: each ticked row adds its Pk_Accao. With none ticked the user is warned
        ' and nothing is saved.
        If Me.ListaTurmas.Visible = True Then
            For i As Integer = 0 To Me.ListaTurmas.Items.Count - 1
                If Me.ListaTurmas.GetItemChecked(i) Then
                    Dim r As DataRowView = Me.ListaTurmas.Items(i)
                    pksTurmasInseridos.Add(r(Accao.Columns.Pk_Accao))
                End If
            Next
            If Not pksTurmasInseridos.Any Then
                MyMsg.W("Tem que selecionar pelo menos uma turma.")
                Exit Sub
            End If
        End If
        ' A record found by the Enter lookup is already in _formador, so it is updated and
        ' ehEdicao stays True.
        If _formador Is Nothing Then ' adicionar formador

            _formador = New Formador
            ehEdicao = False
        End If


        _formador.NumeroProcesso = txtProcesso.Text
        _formador.Nome = txtNomeFormador.Text
        _formador.NumeroDocumentoIdentificacao = txtNumeroDocIdentificacao.Text
        _formador.NIF = txtNif.Text
        _formador.Tipo = cmbTipo.SelectedValue
        _formador.Independente = cmbIndependente.SelectedValue
        _formador.Fk_Vinculo = cmbVinculo.SelectedValue
        ' CAP boxes hidden by the vínculo handler were also cleared by it, so empty strings are
        ' stored for vínculo 1.
        _formador.NumeroCAP = txtNumeroCAP.Text
        _formador.ValidadeCAP = txtValidadeCAP.Text

        _formador.Morada = txtMorada.Text
        _formador.CodigoPostal = txtCodigoPostal.Text
        _formador.Telefone = txtTelefone.Text
        ' Stored as the shown country name rather than the code held in ValueMember.
        _formador.Pais = cmbPais.GetItemText(cmbPais.SelectedItem)
        _formador.Email = txtEmail.Text
        _formador.Fk_Projecto = SessionData.ProjectoActivo.Pk_Projecto


        ' The links below read _formador.Pk_Formador, so they are built only after this save.
        sFormadores.SaveFormador(_formador)

        'Preencher tabela de ligação
        If Me.ListaTurmas.Visible = True Then
            Dim col As New FormadorEmAccaoCollection
            For Each pkTurma In pksTurmasInseridos
                Dim f As New FormadorEmAccao
                f.Fk_Formador = _formador.Pk_Formador
                f.Fk_Accao = pkTurma
                col.Add(f)
            Next

            sFormadores.SaveLigacoesFormadorTurma(col)
        End If



        ' Subscribers get the session id and the record mapped for the active project.
        WeakReferenceBus.Instance.Publish(New FormadorSaved(SessionId, _formador.MapToView(SessionData.ProjectoActivo)))

        Dim ehProMedida1 = (SessionData.ProjectoActivo.Fk_Medida = 1 AndAlso ApplicationHelper.GetFromApplication.TemProfissional)

        ' Both branches close and dispose the form in the same way.
        If (ehEdicao Or ehProMedida1) Then
            Fechate()
        Else
            Me.Close()
            Me.Dispose()
        End If
    End Sub


    Private Sub Fechate()
        Me.Close()
        Me.Dispose()
    End Sub

    'preenchimento do combo dos paises
    Private Sub PreenchePaises()


        ' Rows hold CodigoFSE as Pk and Designacao as Value. The combo shows Value, sorted
        ' ascending through the DataView, and starts with no country chosen.
        Dim col As New DAL.NacionalidadeCollection
        col.Load()
        Dim dt As New DataTable()
        dt.Columns.Add("Pk", Type.GetType("System.Int32"))
        dt.Columns.Add("Value", Type.GetType("System.String"))
        dt.AcceptChanges()
        Dim view As DataView = ProjectosFSE.DAL.UtilService.SortDataTable(dt, "Value", True)

        For Each item As Nacionalidade In col
            dt.Rows.Add(item.CodigoFSE, item.Designacao)
        Next 'End for each

        cmbPais.DataSource = view
        cmbPais.DisplayMember = "Value"
        cmbPais.ValueMember = "Pk"
        cmbPais.SelectedIndex = -1

    End Sub

    Private Sub txtValidadeCAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens a modal date picker prefilled with the current text. Its NovaData event writes the
        ' chosen date back through PassaNovaData.
        Dim data As New JInsereData
        data.PopulateForm("Validade CAP", txtValidadeCAP.Text, False)
        AddHandler data.NovaData, AddressOf PassaNovaData
        data.ShowDialog()
    End Sub
    Private Sub PassaNovaData(data As String)
        Me.txtValidadeCAP.Text = data
    End Sub

    Private Sub cmbVinculo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVinculo.SelectedValueChanged


        ' For vínculo 2 or 3 the CAP fields are shown. Any other value hides them and clears them,
        ' so stale CAP data is not saved.
        If cmbVinculo.SelectedValue = 3 Or cmbVinculo.SelectedValue = 2 Then
            Me.lblNCAP.Visible = True
            Me.lblValidadeCAP.Visible = True
            Me.txtValidadeCAP.Visible = True
            Me.txtNumeroCAP.Visible = True
        Else
            Me.lblNCAP.Visible = False
            Me.lblValidadeCAP.Visible = False
            Me.txtValidadeCAP.Visible = False
            Me.txtNumeroCAP.Visible = False
            Me.txtValidadeCAP.Text = ""
            Me.txtNumeroCAP.Text = ""
        End If

        ' Vínculo 1 or 2 selects False for independent and 3 selects True. Other values leave it
        ' as it is.
        Select Case cmbVinculo.SelectedValue
            Case 1, 2
                cmbIndependente.SelectedValue = False
            Case 3
                cmbIndependente.SelectedValue = True
        End Select


    End Sub
    Private Sub txtProcesso_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcesso.EnterKeyDown

        Dim num_process As String = txtProcesso.Text

        ' Trim only affects this check; the untrimmed text is what gets looked up.
        If Not IsNumeric(Trim(num_process)) Then
            MyMsg.W("O Numero de Processo tem que ser inteiro!")
            Exit Sub
        End If

        ' With TemInovarPessoal and medida 3, the fields are filled from personal data but
        ' _formador is left unchanged. Saving therefore still creates a new record when the form
        ' was opened for adding.
        If ApplicationHelper.GetFromApplication.TemInovarPessoal AndAlso SessionData.ProjectoActivo.Fk_Medida = 3 Then

            Dim formadorPessoal = sFormadores.GetFormadorInfoPessoal(num_process)
            txtProcesso.Text = formadorPessoal.NumeroProcesso
            txtNomeFormador.Text = formadorPessoal.Nome
            txtNumeroDocIdentificacao.Text = formadorPessoal.NumeroDocumentoIdentificacao
            txtNif.Text = formadorPessoal.NIF
            txtMorada.Text = formadorPessoal.Morada
            txtEmail.Text = formadorPessoal.Email
            txtTelefone.Text = formadorPessoal.Telefone
            Exit Sub
        End If

        ' Only without TemProfissional: a stored, non-new record with this process number becomes
        ' _formador, so saving updates it instead of adding a duplicate. The turma list stays as
        ' PopulateForm left it, so in add mode a turma must still be ticked and the links are
        ' added.
        If Not ApplicationHelper.GetFromApplication().TemProfissional Then
            Dim formadorEncontrado As Formador = sFormadores.GetFormadorPorProcesso(num_process)
            If formadorEncontrado IsNot Nothing AndAlso Not formadorEncontrado.IsNew Then

                _formador = formadorEncontrado

                txtProcesso.Text = _formador.NumeroProcesso
                txtNomeFormador.Text = _formador.Nome
                txtNumeroDocIdentificacao.Text = _formador.NumeroDocumentoIdentificacao
                txtNif.Text = _formador.NIF
                txtMorada.Text = _formador.Morada
                txtCodigoPostal.Text = _formador.CodigoPostal
                txtEmail.Text = _formador.Email
                txtTelefone.Text = _formador.Telefone

                ' The vínculo goes first: its change handler sets the independent choice and
                ' clears the CAP, so the stored ones are loaded after it.
                Me.cmbVinculo.SelectedValue = _formador.Fk_Vinculo
                Me.cmbIndependente.SelectedValue = _formador.Independente
                Me.cmbPais.SelectedIndex = cmbPais.FindString(_formador.Pais, 0)

                Me.cmbTipo.SelectedValue = _formador.Tipo
                txtNumeroCAP.Text = _formador.NumeroCAP
                txtValidadeCAP.Text = _formador.ValidadeCAP

                FormadorJaExiste = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wiring is done at Load, after PopulateForm has filled the controls with warnings switched
    ''' off.
    ''' </summary>
    Private Sub J_Formador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty({Me})
    End Sub

End Class
