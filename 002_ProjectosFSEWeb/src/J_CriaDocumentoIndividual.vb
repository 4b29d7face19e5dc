' Hosts one of six expense sub-controls (material, bolsa, alimentação, transportes, alojamento,
' outros) to create or edit a document for a single formando of the active project. PopulateForm
' (new) or PopulateToEdit (edit) fills the rubric and month combos. Picking a rubric builds the
' matching sub-control inside PAControls and records its kind in _tipoDocumento. That field then
' routes the student, month and rubrica-5 choices to the right c* field. When a sub-control saves,
' it calls MyPopUpSavedAction, which hands the new id to the caller's callback and closes this
' form.
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Domain.DAL

Imports ProjectosFSE.Domain
''' <summary>
''' The c* fields hold the sub-control built for the current rubric; only the one matching
''' _tipoDocumento is expected to be non-null when calls are routed to it.
''' </summary>
Public Class J_CriaDocumentoIndividual
    Inherits MilaLia.Core.Web.FormBase
    ''' <summary>
    ''' Entry point for a new document. _Projecto must be assigned before PreencheCombo, because the
    ''' rubric query uses its Pk_Projecto.
    ''' </summary>
    Public Sub PopulateForm(savedAction As Action(Of Integer))
        mySavedAction = savedAction
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        _Documento = New Documento
        Me.ckbRubrica5.Enabled = False

        Me.Text = "ADICIONAR NOVO DOCUMENTO"
        ' The espécie checkbox stays hidden until a rubric whose project flag allows it is chosen.
        Me.ckbEspecie.Visible = False
        Me.ckbEspecie.Enabled = False
        _Projecto = SessionData.ProjectoActivo
        PreencheCombo()
        PreencheComboMeses()
    End Sub
    ''' <summary>
    ''' Callback supplied by the caller; it receives the id of the saved document through
    ''' MyPopUpSavedAction.
    ''' </summary>
    Dim mySavedAction As Action(Of Integer)

    Dim sContab As New ContabilidadeDAL.DAL.FSEService
    Dim cAlimentacao As J_CriaDocumentoIndividualAlimentacao
    Dim cAlojamento As J_CriaDocumentoIndividualAlojamento
    Dim cBolsa As J_CriaDocumentoIndividualBolsa
    Dim cMaterial As J_CriaDocumentoIndividualMaterial
    Dim cOutros As J_CriaDocumentoIndividualOutros
    Dim cTransportes As J_CriaDocumentoIndividualTransportes
    ''' <summary>
    ''' Identifies which sub-control is active and selects the target in every Select Case below. It
    ''' is also read when sub-rubric 18 is mapped back to a concrete type.
    ''' </summary>
    Dim _tipoDocumento As Integer
    ''' <summary>
    ''' Guard read by cmbSubRubrica_SelectedValueChanged, so that events raised while the combo is
    ''' being bound are ignored.
    ''' </summary>
    Dim _jaPreencheuRubrica As Boolean
    Dim _Projecto As Projecto
    Dim _Fk_Rubrica As Integer
    Dim _Aluno As Domain.DAL.Formando
    ''' <summary>
    ''' Key of the document being edited; it stays 0 for a new document.
    ''' </summary>
    Dim _Pk_DocumentoFormando As Integer = 0
    Dim _Documento As Documento
    Private ColunaActiva As Integer
    Private jaPreencheuMeses As Boolean
    Private TemDatasSIGE As Boolean = False

    Public Sub PopulateToEdit(Pk_DocumentoFormando As Integer, TipoDoc As Integer, savedAction As Action(Of Integer))
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
        mySavedAction = savedAction
        _tipoDocumento = TipoDoc
        _Projecto = SessionData.ProjectoActivo
        _Pk_DocumentoFormando = Pk_DocumentoFormando
        Me.ckbEspecie.Enabled = False
        Me.cmbMeses.Enabled = False
        Me.cmbSubRubrica.Enabled = False
        Me.ckbRubrica5.Enabled = False
        ' Resolves the general document behind the formando-specific record, then loads it to
        ' learn its sub-rubric and FK_RDF.
        Dim FK_Documento As Integer = New DocumentosFormandoServices().GetFk_DocumentoGeral(Pk_DocumentoFormando, TipoDoc)
        Dim D As Documento = New DocumentosServices().GetDocumentoPorPk(FK_Documento)
        ' Sub-rubric 18 is not among the rubrics PreencheCombo lists by default, so it is appended
        ' only when the edited document uses it. This lets SelectedValue = 18 find a row.
        Dim sub5 As Boolean = D.Fk_SubRubrica = 18
        PreencheCombo(sub5)
        PreencheComboMeses()
        Me.Text = "EDITAR DOCUMENTO"
        ' With the Inovar accounting integration, the student of an existing document cannot be
        ' changed from here.
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            Me.btnProcura.Visible = False
            Me.txtProcesso.Enabled = False
        End If


        Me.cmbSubRubrica.SelectedValue = D.Fk_SubRubrica
        Select Case TipoDoc
            Case TipoDocumento.OutrosEncargos
                cOutros.PreencheDadosOutros(Pk_DocumentoFormando)
            Case TipoDocumento.Material
                cMaterial.PreencheDadosMaterialEstudo(Pk_DocumentoFormando)
            Case TipoDocumento.Bolsa
                cBolsa.PreencheDadosBolsaParaEditar(Pk_DocumentoFormando)
            Case TipoDocumento.Alimentacao
                cAlimentacao.PreencheDadosAlimentacaoParaEditar(Pk_DocumentoFormando)
            Case TipoDocumento.Transportes
                cTransportes.PreencheDadosTransportesParaEditar(Pk_DocumentoFormando)
            Case TipoDocumento.Alojamento
                cAlojamento.PreencheDadosAlojamentoParaEditar(Pk_DocumentoFormando)
        End Select
        ' The header is filled after the sub-control exists. RecebeDadosCabecalho sets the month
        ' combo, which raises cmbMeses_SelectedValueChanged and passes the month's date range to
        ' that sub-control.
        Dim f As Domain.DAL.Formando = New DocumentosFormandoServices().GetFormandoDoDocumento(FK_Documento)
        Dim MesDoDocumento As Integer = New DocumentosFormandoServices().GetMesDocumento(Pk_DocumentoFormando, TipoDoc)
        RecebeDadosCabecalho(f, MesDoDocumento)

        ' When the document has an FK_RDF and accounting reports a payment date for it, every
        ' editable input is locked.
        If D.FK_RDF <> Nothing AndAlso ApplicationHelper.GetFromApplication.TemInovarContabilidade AndAlso sContab.VerificaSeDocumentoTemDataPagamento(D.FK_RDF) Then
            DisableTudo(Me)
        End If

    End Sub

    ''' <summary>
    ''' Binds months 1–12 with their Portuguese names. The flag is cleared during binding so the
    ''' SelectedValueChanged handler does nothing until the list is complete. SelectedIndex -1
    ''' leaves no month chosen.
    ''' </summary>
    Private Sub PreencheComboMeses()
        Dim dt As New DataTable
        dt.Columns.Add("MesInteiro", GetType(Integer))
        dt.Columns.Add("MesTexto", GetType(String))
        dt.AcceptChanges()
        jaPreencheuMeses = False

        dt.Rows.Add(1, "Janeiro")
        dt.Rows.Add(2, "Fevereiro")
        dt.Rows.Add(3, "Março")
        dt.Rows.Add(4, "Abril")
        dt.Rows.Add(5, "Maio")
        dt.Rows.Add(6, "Junho")
        dt.Rows.Add(7, "Julho")
        dt.Rows.Add(8, "Agosto")
        dt.Rows.Add(9, "Setembro")
        dt.Rows.Add(10, "Outubro")
        dt.Rows.Add(11, "Novembro")
        dt.Rows.Add(12, "Dezembro")

        dt.AcceptChanges()
        cmbMeses.DataSource = dt.DefaultView
        cmbMeses.DisplayMember = "MesTexto"
        cmbMeses.ValueMember = "MesInteiro"
        cmbMeses.SelectedIndex = -1
        jaPreencheuMeses = True
    End Sub

    ''' <summary>
    ''' Recursively disables text boxes, buttons, grids, masked boxes and combos at any depth. Other
    ''' control types, such as checkboxes, keep their state.
    ''' </summary>
    Private Sub DisableTudo(ByVal Container As Control)
        For Each ctrl As Control In Container.Controls
            If TypeOf (ctrl) Is TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf (ctrl) Is Button Then
                ctrl.Enabled = False
            End If
            If TypeOf (ctrl) Is DataGridView Then
                ctrl.Enabled = False
            End If
            If TypeOf (ctrl) Is MaskedTextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf (ctrl) Is ComboBox Then
                ctrl.Enabled = False
            End If
            If ctrl.HasChildren Then
                DisableTudo(ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists only rubrics that appear both in the student-document rubrics (r) and in the project's
    ''' rubrics (rc), in the order of r. kv is just a lookup of rc keys; a repeated key in rc would
    ''' make Dictionary.Add throw.
    ''' </summary>
    Private Sub PreencheCombo(Optional subRubrica5 As Boolean = False)
        Dim r As RubricaEstruturaCustosCollection = New DocumentosFormandoServices().GetRubricasDocumentosAlunos(_Projecto.Pk_Projecto)
        Dim rc As RubricaEstruturaCustosCollection = New DocumentosServices().GetRubricasDoProjecto(_Projecto.Pk_Projecto)
        Dim kv As New Dictionary(Of Integer, String)
        For Each i As RubricaEstruturaCustos In rc
            kv.Add(i.Pk_RubricaEstruturaCustos, i.Rubrica & " - " & i.Designacao)
        Next

        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        For Each rubr As RubricaEstruturaCustos In r
            If kv.ContainsKey(rubr.Pk_RubricaEstruturaCustos) Then
                dt.Rows.Add(rubr.Pk_RubricaEstruturaCustos, rubr.Rubrica & " - " & rubr.Designacao)
                dt.AcceptChanges()
            End If
        Next

        ' Row 18 is appended only when PopulateToEdit passes True; a new document never offers it.
        If subRubrica5 Then
            dt.Rows.Add(18, "Encargos directos com preparação, desenvolvimento, acompanhamento e avaliação")
        End If

        ' DisplayMember and ValueMember are set before DataSource, and the guard flag covers the
        ' binding and the reset to no selection, so the rubric handler does not fire on partial
        ' state.
        _jaPreencheuRubrica = False
        cmbSubRubrica.DisplayMember = "Value"
        cmbSubRubrica.ValueMember = "Key"
        cmbSubRubrica.DataSource = dt
        cmbSubRubrica.SelectedIndex = -1
        _jaPreencheuRubrica = True


    End Sub

    ''' <summary>
    ''' Keeps exactly one sub-control in PAControls. Clear removes the previous one from the panel,
    ''' and LimpaControls has already disposed it when called from the rubric handler.
    ''' </summary>
    Private Sub AddControl(container As Control)
        container.Visible = True
        PAControls.Controls.Clear()
        PAControls.Controls.Add(container)
        container.BringToFront()
    End Sub

    ''' <summary>
    ''' Visibility and checked state move together, so a hidden espécie box is always unchecked.
    ''' </summary>
    Private Sub MostraEscondeEspecie(Mostra As Boolean)
        Me.ckbEspecie.Visible = Mostra
        Me.ckbEspecie.Checked = Mostra
    End Sub

    ''' <summary>
    ''' Closes and disposes this form.
    ''' </summary>
    Private Sub Fecha()
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Disposes the sub-control currently hosted, before a new one is built for another rubric.
    ''' </summary>
    Private Sub LimpaControls()
        For Each ctrl As Control In Me.PAControls.Controls
            ctrl.Dispose()
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the sub-control each time the rubric changes. Any student already chosen in _Aluno
    ''' is carried over to the new control.
    ''' </summary>
    Private Sub cmbSubRubrica_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSubRubrica.SelectedValueChanged

        If _jaPreencheuRubrica Then
            _Fk_Rubrica = cmbSubRubrica.SelectedValue

            ' The rubrica-5 checkbox is usable only once a real rubric key (> 0) is selected.
            Me.ckbRubrica5.Enabled = _Fk_Rubrica > 0
            LimpaControls()
            Dim tipoDoc As Integer = cmbSubRubrica.SelectedValue
            ' Sub-rubric 18 has no sub-control of its own, so it reuses the type already active.
            ' For example, with _tipoDocumento = Bolsa, tipoDoc becomes 2 and a Bolsa control is
            ' built. If _tipoDocumento matches none of these, tipoDoc stays 18, no case matches,
            ' and no control is added.
            If tipoDoc = 18 Then
                Me.ckbRubrica5.Enabled = False
                Select Case _tipoDocumento
                    Case TipoDocumento.Material
                        tipoDoc = 1
                    Case TipoDocumento.Bolsa
                        tipoDoc = 2
                    Case TipoDocumento.Alimentacao
                        tipoDoc = 5
                    Case TipoDocumento.Transportes
                        tipoDoc = 6
                    Case TipoDocumento.Alojamento
                        tipoDoc = 7
                    Case TipoDocumento.OutrosEncargos
                        tipoDoc = 8
                    Case Else
                End Select
            End If

            ' Each pair (1/24, 2/25, 5/26, 6/27, 7/28) builds the same kind of control. tipoDoc is
            ' still passed to PopulateForm so the control knows which of the two it got. Codes 3
            ' and 4 build nothing.
            Select Case tipoDoc
                Case 1, 24
                    cMaterial = New J_CriaDocumentoIndividualMaterial() With {.Dock = DockStyle.Fill}
                    _tipoDocumento = TipoDocumento.Material
                    cMaterial.PopulateForm(AddressOf MyPopUpSavedAction, tipoDoc)
                    ' Hands over a student chosen before the rubric, so the user does not have to
                    ' pick them again.
                    If _Aluno IsNot Nothing Then
                        cMaterial.AlunoEscolhido(_Aluno)
                    End If
                    MostraEscondeEspecie(False)
                    AddControl(cMaterial)
                Case 2, 25
                    cBolsa = New J_CriaDocumentoIndividualBolsa() With {.Dock = DockStyle.Fill}
                    _tipoDocumento = TipoDocumento.Bolsa
                    cBolsa.PopulateForm(AddressOf MyPopUpSavedAction, tipoDoc)
                    If _Aluno IsNot Nothing Then
                        cBolsa.AlunoEscolhido(_Aluno)
                    End If

                    MostraEscondeEspecie(False)
                    AddControl(cBolsa)

                Case 5, 26
                    cAlimentacao = New J_CriaDocumentoIndividualAlimentacao() With {.Dock = DockStyle.Fill}
                    _tipoDocumento = TipoDocumento.Alimentacao
                    cAlimentacao.PopulateForm(AddressOf MyPopUpSavedAction, tipoDoc)
                    If _Aluno IsNot Nothing Then
                        cAlimentacao.AlunoEscolhido(_Aluno)
                    End If
                    ' The espécie option is offered only for alimentação, transportes and
                    ' alojamento, each controlled by its own project flag.
                    MostraEscondeEspecie(_Projecto.AlimentacaoEspecie)
                    AddControl(cAlimentacao)

                Case 6, 27
                    cTransportes = New J_CriaDocumentoIndividualTransportes() With {.Dock = DockStyle.Fill}
                    _tipoDocumento = TipoDocumento.Transportes
                    cTransportes.PopulateForm(AddressOf MyPopUpSavedAction, tipoDoc)
                    If _Aluno IsNot Nothing Then
                        cTransportes.AlunoEscolhido(_Aluno)
                    End If
                    MostraEscondeEspecie(_Projecto.TransporteEspecie)
                    AddControl(cTransportes)

                Case 7, 28
                    cAlojamento = New J_CriaDocumentoIndividualAlojamento() With {.Dock = DockStyle.Fill}
                    _tipoDocumento = TipoDocumento.Alojamento
                    cAlojamento.PopulateForm(AddressOf MyPopUpSavedAction, tipoDoc)
                    If _Aluno IsNot Nothing Then
                        cAlojamento.AlunoEscolhido(_Aluno)
                    End If
                    MostraEscondeEspecie(_Projecto.AlojamentoEspecie)
                    AddControl(cAlojamento)

                Case 8
                    cOutros = New J_CriaDocumentoIndividualOutros() With {.Dock = DockStyle.Fill}
                    _tipoDocumento = TipoDocumento.OutrosEncargos
                    cOutros.PopulateForm(AddressOf MyPopUpSavedAction, tipoDoc)
                    If _Aluno IsNot Nothing Then
                        cOutros.AlunoEscolhido(_Aluno)
                    End If

                    MostraEscondeEspecie(False)

                    AddControl(cOutros)


                Case 3
                Case 4
            End Select
            ' Checking the box raises ckbRubrica5_CheckedChanged, which calls SetRubrica(True) on
            ' the control just built.
            If _Fk_Rubrica = 18 Then
                Me.ckbRubrica5.Checked = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills the student header when editing. Turma stays blank when the student has no action in
    ''' this project. Setting the month at the end triggers the date range for the sub-control.
    ''' </summary>
    Private Sub RecebeDadosCabecalho(Formando As Domain.DAL.Formando, MesDoDocumento As Integer)
        txtProcesso.Text = Formando.Processo.ToString
        txtNomeAluno.Text = Formando.Nome
        txtNIF.Text = Formando.NIF
        txtTurma.Text = ""
        Dim oAcc As Accao = New AccoesServices().GetAccaoDoAlunoProj(Formando.Id, _Projecto.Pk_Projecto)
        If oAcc IsNot Nothing Then
            txtTurma.Text = oAcc.DesignacaoTurma

        End If
        Me.cmbMeses.SelectedValue = MesDoDocumento

    End Sub

    ''' <summary>
    ''' Opens the student search for the active project; the chosen student comes back through
    ''' RecebeAluno.
    ''' </summary>
    Private Sub btnProcura_Click(sender As Object, e As EventArgs) Handles btnProcura.Click
        Dim f As New PesquisaAluno()
        f.PopulateForm(AddressOf RecebeAluno, SessionData.ProjectoActivo.Pk_Projecto, False)
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rejects non-financed students before anything is stored. Otherwise the student is kept and
    ''' shown even when no rubric is selected yet; in that case no sub-control is notified, and the
    ''' rubric handler passes _Aluno on later.
    ''' </summary>
    Private Sub RecebeAluno(f As PesquisaAluno.AlunoWrapper)
        If f.Formando.Financiado = False Then
            MyMsg.W("O aluno selecionado está sinalizado como não financiado.")
            Exit Sub
        End If
        _Aluno = f.Formando
        txtNIF.Text = f.Formando.NumeroDocumentoIdentificacao
        txtNomeAluno.Text = f.Formando.Nome
        txtProcesso.Text = f.Formando.Processo.ToString
        txtNIF.Text = f.Formando.NIF
        txtTurma.Text = ""
        Dim oAcc As Accao = New AccoesServices().GetAccaoDoAlunoProj(_Aluno.Id, SessionData.ProjectoActivo.Pk_Projecto)
        If oAcc IsNot Nothing Then
            txtTurma.Text = oAcc.DesignacaoTurma
        End If

        If Me.cmbSubRubrica.SelectedValue Is Nothing Then
            MyMsg.W("Tem que selecionar uma rubrica!")
            Exit Sub
        End If
        Select Case _tipoDocumento
            Case TipoDocumento.Alimentacao
                cAlimentacao.AlunoEscolhido(f.Formando)
            Case TipoDocumento.Alojamento
                cAlojamento.AlunoEscolhido(f.Formando)
            Case TipoDocumento.Bolsa
                cBolsa.AlunoEscolhido(f.Formando)
            Case TipoDocumento.Material
                cMaterial.AlunoEscolhido(f.Formando)
            Case TipoDocumento.OutrosEncargos
                cOutros.AlunoEscolhido(f.Formando)
            Case TipoDocumento.Transportes
                cTransportes.AlunoEscolhido(f.Formando)
        End Select


    End Sub

    ''' <summary>
    ''' Lets the user type a process number and press Enter instead of searching. Non-numeric text
    ''' is ignored, and a student outside the project is only reported, leaving _Aluno unchanged.
    ''' </summary>
    Private Sub txtProcesso_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcesso.EnterKeyDown
        If IsNumeric(txtProcesso.Text) Then
            Dim f As Domain.DAL.Formando = New DocumentosFormandoServices().CheckAlunoDoProjecto(CInt(txtProcesso.Text), _Projecto.Pk_Projecto)
            If f Is Nothing Then
                MyMsg.W("O aluno não pertence a este projecto!")
            Else
                _Aluno = f
                Dim oAcc As Accao = New AccoesServices().GetAccaoDoAlunoProj(_Aluno.Id, _Projecto.Pk_Projecto)
                Me.txtNomeAluno.Text = f.Nome
                Me.txtNIF.Text = f.NIF
                If oAcc IsNot Nothing Then
                    Me.txtTurma.Text = oAcc.DesignacaoTurma
                Else
                    Me.txtTurma.Text = ""
                End If
                Select Case _tipoDocumento
                    Case TipoDocumento.Alimentacao
                        cAlimentacao.AlunoEscolhido(f)
                    Case TipoDocumento.Alojamento
                        cAlojamento.AlunoEscolhido(f)
                    Case TipoDocumento.Bolsa
                        If cBolsa IsNot Nothing Then
                            cBolsa.AlunoEscolhido(f)
                        End If
                    Case TipoDocumento.Material
                        cMaterial.AlunoEscolhido(f)
                    Case TipoDocumento.OutrosEncargos
                        cOutros.AlunoEscolhido(f)
                    Case TipoDocumento.Transportes
                        cTransportes.AlunoEscolhido(f)
                End Select

            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards the rubrica-5 state to the active sub-control.
    ''' </summary>
    Private Sub ckbRubrica5_CheckedChanged(sender As Object, e As EventArgs) Handles ckbRubrica5.CheckedChanged
        Select Case _tipoDocumento
            Case TipoDocumento.Alimentacao
                cAlimentacao.SetRubrica(ckbRubrica5.Checked)
            Case TipoDocumento.Alojamento
                cAlojamento.SetRubrica(ckbRubrica5.Checked)
            Case TipoDocumento.Bolsa
                cBolsa.SetRubrica(ckbRubrica5.Checked)
            Case TipoDocumento.Material
                cMaterial.SetRubrica(ckbRubrica5.Checked)
            Case TipoDocumento.Transportes
                cTransportes.SetRubrica(ckbRubrica5.Checked)
            Case TipoDocumento.OutrosEncargos
                cOutros.SetRubrica(ckbRubrica5.Checked)
        End Select

    End Sub

    ''' <summary>
    ''' Derives the calendar year of the chosen month from the project span. Months before the start
    ''' month belong to the end year, and all others to the start year. Example: a project from
    ''' month 9 of year Y to month 6 of Y+1 gives month 3 → Y+1, month 10 → Y, month 9 → Y and month
    ''' 6 → Y+1. The end-month check runs last, so it wins when both months are equal.
    ''' </summary>
    Private Sub cmbMeses_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMeses.SelectedValueChanged
        If jaPreencheuMeses = True Then
            Dim mesInicio As Integer = SessionData.ProjectoActivo.DataInicio.Month
            Dim mesFim As Integer = SessionData.ProjectoActivo.DataFim.Month
            Dim AnoCalc As Integer = 0
            Dim MesCombo As Integer = cmbMeses.SelectedValue
            If MesCombo < mesInicio Then
                AnoCalc = SessionData.ProjectoActivo.DataFim.Year
            Else
                AnoCalc = SessionData.ProjectoActivo.DataInicio.Year
            End If
            If MesCombo = mesInicio Then
                AnoCalc = SessionData.ProjectoActivo.DataInicio.Year
            End If
            If MesCombo = mesFim Then
                AnoCalc = SessionData.ProjectoActivo.DataFim.Year
            End If
            ' The month's last day depends on the computed year; for February it is 29 in a leap
            ' year. The sub-control receives the range from day 1 to that last day.
            Dim ultimoDiaMes As Integer = System.DateTime.DaysInMonth(AnoCalc, cmbMeses.SelectedValue)
            Select Case _tipoDocumento
                Case TipoDocumento.Alimentacao
                    cAlimentacao.SetDatas(MesCombo, New DateTime(AnoCalc, MesCombo, 1), New DateTime(AnoCalc, MesCombo, ultimoDiaMes))
                Case TipoDocumento.Alojamento
                    cAlojamento.SetDatas(MesCombo, New DateTime(AnoCalc, MesCombo, 1), New DateTime(AnoCalc, MesCombo, ultimoDiaMes))
                Case TipoDocumento.Bolsa
                    If cBolsa IsNot Nothing Then
                        cBolsa.SetDatas(MesCombo, New DateTime(AnoCalc, MesCombo, 1), New DateTime(AnoCalc, MesCombo, ultimoDiaMes))
                        ' Bolsa also needs the year to pick its IAS reference value.
                        cBolsa.SetIAS(AnoCalc)
                    End If
                Case TipoDocumento.Material
                    cMaterial.SetDatas(MesCombo, New DateTime(AnoCalc, MesCombo, 1), New DateTime(AnoCalc, MesCombo, ultimoDiaMes))
                Case TipoDocumento.Transportes
                    cTransportes.SetDatas(MesCombo, New DateTime(AnoCalc, MesCombo, 1), New DateTime(AnoCalc, MesCombo, ultimoDiaMes))
                Case TipoDocumento.OutrosEncargos
                    cOutros.SetDatas(MesCombo, New DateTime(AnoCalc, MesCombo, 1), New DateTime(AnoCalc, MesCombo, ultimoDiaMes))

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Passed to every sub-control as its save callback. It forwards the saved id to the caller's
    ''' action, then closes and disposes this form.
    ''' </summary>
    Private Sub MyPopUpSavedAction(idDoc As Integer)
        mySavedAction.Invoke(idDoc)
        Me.Close()
        Me.Dispose()
    End Sub


End Class
