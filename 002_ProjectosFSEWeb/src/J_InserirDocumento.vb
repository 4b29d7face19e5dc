' Lets the user create or edit one expense document for the active project and a chosen MEFF, and
' saves it. PopulateForm must run first: it stores the project, MEFF, document and callback, fills
' the combos, and for an existing document loads its values. It also decides whether the
' counterparty is a supplier, a trainee or a trainer. RDF data from the search dialog or from
' typing an RDF number goes through Preenche. Courses chosen elsewhere arrive as a bus message and
' are held until Grava saves the document, rewrites its course links, publishes DocumentoSaved,
' closes the form and calls the update callback.
Imports MilaLia.Core
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Data
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto
Imports MilaLia.Core.Web

Public Class J_InserirDocumento
    Inherits MilaLia.Core.Web.FormBase
    Implements MilaLia.Core.Bus.IHandle(Of Message.CursosAdicionadosAoDocumento)

    ''' <summary>
    ''' Id of the RDF record picked through Preenche; it stays 0 until then, and Grava only copies
    ''' it to FK_RDF when it is non-zero.
    ''' </summary>
    Dim myIdRDF As Integer

    ''' <summary>
    ''' Kept False while FillComboFornecedor rebinds the supplier combo, so the SelectedValueChanged
    ''' handler ignores the events that binding raises.
    ''' </summary>
    Dim jaPreencheuFornecedores As Boolean = False

    ''' <summary>
    ''' Callback from the caller; Grava invokes it with the saved document after the form is closed.
    ''' </summary>
    Public myUpdateAction As Action(Of Documento)

    Private myProjecto As Projecto
    Private myDocumento As Documento
    Private myMeff As MEFF
    Private myFormando As Domain.DAL.Formando
    ''' <summary>
    ''' Trainer key found when an existing document is tied to a trainer; btnCursos_Click passes it
    ''' on as the trainer id with the eventual flag set.
    ''' </summary>
    Private myFkFormador As Integer
    ''' <summary>
    ''' Stays Nothing until a CursosAdicionadosAoDocumento message arrives; while Nothing, Grava
    ''' leaves the document's course links untouched.
    ''' </summary>
    Private ListaPk_CursosParaGuardar As List(Of Integer)

    ''' <summary>
    ''' Tracks unsaved edits on the form's controls and ties the warning to the save button.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty


    ''' <summary>
    ''' Defaults are written while dirty warnings are off, so filling the form does not count as a
    ''' user edit.
    ''' </summary>
    Sub PopulateForm(ByVal MeffSelecionado As MEFF, ByVal documento As Documento, ByVal updateAction As Action(Of Documento))
        Style.Styler.ForceApply(Me)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        Me.myUpdateAction = updateAction
        Me.myMeff = MeffSelecionado
        Me.myProjecto = SessionData.ProjectoActivo
        Me.myDocumento = documento

        ' With no active project the form stays unfilled, since the rubric query needs the project
        ' key.
        If myProjecto Is Nothing Then Exit Sub

        Me.lblMEFF.Text = "MEFF activo " + MeffSelecionado.Designacao

        ' Without the accounting module there is no RDF search, so the RDF button is hidden and
        ' manual supplier creation is offered instead.
        If ApplicationHelper.GetFromApplication().TemInovarContabilidade = False Then
            cmdProcuraRDF.Visible = False
            btAddForn.Visible = True
        End If

        FillComboSubRubrica()
        FillComboFornecedor()
        cmbTipoDocumentoDespesa.FillWithTipoDocumentoDespesa()
        cmbTipoDocumentoPagamento.FillWithTipoDocumentoPagamento()
        Me.cmbTipoDocumentoDespesa.SelectedIndex = -1
        Me.cmbTipoDocumentoPagamento.SelectedIndex = -1
        Me.rdoNaoFornecedorEstrangeiro.Checked = True
        ' New documents start with the project's imputation rate; an existing document overwrites
        ' it further down.
        Me.txtPercentagemImputacao.Text = SessionData.ProjectoActivo.TaxaImputacao
        dirtyWarning.SetWarningsToEnableTo(True)

        ' For an existing document the rubric is locked unless the document has an imputation
        ' record or a supplier.
        If myDocumento.IsNew = False Then
            Me.cmbSubRubrica.Enabled = False
            If New DocumentoImputacoesService().GetDocumento(myDocumento.Pk_Documento).Pk_DocumentoImputacao <> 0 Then cmbSubRubrica.Enabled = True
            If myDocumento.Fk_Fornecedor <> 0 Then cmbSubRubrica.Enabled = True

            cmbTipoDocumentoPagamento.SelectedValue = myDocumento.TipoDocPagamento
            cmbTipoDocumentoDespesa.SelectedValue = myDocumento.TipoDocDespesa
            cmbSubRubrica.SelectedValue = myDocumento.Fk_SubRubrica
            cmbFornecedor.SelectedValue = documento.Fk_Fornecedor
            rdoSimFornecedorEstrangeiro.Checked = documento.FornecedorEEstrangeiro
            txtNumeroDocumentoPagamento.Text = documento.NumeroDocPagamento
            txtNumeroContaContabGeral.Text = documento.NumeroContaContabGeral
            txtNumeroContaContabGeral.Text = documento.NumeroContaContabGeral
            txtNumeroDocumentoDespesa.Text = documento.NumeroDocDespesa
            txtPercentagemImputacao.Text = documento.TaxaImputacao
            txtNumeroDocumentoRDF.Text = documento.NumeroDocGeral
            txtDescricaoDespesa.Text = documento.DescricaoDespesa
            txtNIPCFornecedor.Text = documento.NIPCFornecedor
            txtValorDocumento.Text = documento.ValorDocumento
            txtValorImputado.Text = documento.ValorImputado

            If documento.DataDocDespesaHasValue Then txtDataDocumentoDespesa.Text = documento.DataDocDespesa.To_ddmmyyyy_ZeroPadded
            If documento.DataDocGeralHasValue Then txtDataLancamento.Text = documento.DataDocGeral.To_ddmmyyyy_ZeroPadded
            If documento.DataDocPagamentoHasValue Then txtDataDocumentoPagamento.Text = documento.DataDocPagamento.To_ddmmyyyy_ZeroPadded

            ' The trainee, imputation record and eventual-trainer record together decide which of
            ' the three branches below fills the supplier name and NIF.
            Me.myFormando = New DocumentosFormandoServices().GetFormandoDoDocumento(myDocumento.Pk_Documento)

            'identificação do tipo de candidato
            Dim documentoimputado = New DocumentoImputacoesService().GetDocumento(myDocumento.Pk_Documento)
            Dim documentoFormadorEventual = New DocumentosFormadorEventualService().GetDocumento(myDocumento.Pk_Documento)
            ' No trainee and no trainer records: a plain supplier document. Its name comes from
            ' the service's dictionary keyed by document key, where Item1 holds the name.
            If myFormando.Id = 0 And documentoimputado.Pk_DocumentoImputacao = 0 And documentoFormadorEventual.Pk_DocumentoFormadorEventual = 0 Then

                Me.cmbFornecedor.Visible = False
                Me.txtFornecedor.Visible = True
                Me.cmdProcuraRDF.Visible = False
                Dim list = (New FornecedorCollection()).Load().GetList()
                Dim _dictFornecedores = New DocumentosRDFService().GetListaFornecedorDosDocumentos({myDocumento}.ToList, ApplicationHelper.GetFromApplication().NomeEscola)
                Dim myFornecedor As Tuple(Of String, String, String, Integer) = _dictFornecedores(myDocumento.Pk_Documento)
                txtFornecedor.Text = myFornecedor.Item1

            End If

            ' Trainee document with no trainer records: the trainee's NIF and name replace the
            ' supplier combo with read-only text.
            If myFormando.Id <> 0 And documentoimputado.Pk_DocumentoImputacao = 0 And documentoFormadorEventual.Pk_DocumentoFormadorEventual = 0 Then

                txtNIPCFornecedor.Text = Me.myFormando.NIF
                Me.txtFornecedor.Text = Me.myFormando.Nome
                Me.cmbFornecedor.Visible = False
                Me.txtFornecedor.Visible = True
                Me.cmdProcuraRDF.Visible = False

            End If
       
            ' A trainer from the imputation record is used first; the eventual-trainer record is
            ' used when no imputation record exists.
            If (myFormando.Id = 0 And documentoimputado.Pk_DocumentoImputacao <> 0) Or (documentoFormadorEventual.Pk_DocumentoFormadorEventual <> 0) Then

                'formador
                Dim myFormador = New Formador(documentoimputado.Fk_Formador)
                If documentoimputado.Pk_DocumentoImputacao = 0 Then myFormador = New Formador(documentoFormadorEventual.Fk_Formador)
                txtNIPCFornecedor.Text = myFormador.NIF
                Me.myFkFormador = myFormador.Pk_Formador
                Me.txtFornecedor.Text = myFormador.Nome
                Me.cmbFornecedor.Visible = False
                Me.txtFornecedor.Visible = True
                Me.cmdProcuraRDF.Visible = False

            End If

            ' Users of the Inovar programme do not see the NIPC; LogRGPD also skips its log for
            ' them.
            If UserSession.GetFromSession().TipoUtilizadorProgramaInovar = True Then
                txtNIPCFornecedor.Visible = False
            End If

            LogRGPD()

        End If

    End Sub

    ''' <summary>
    ''' Writes a data-protection log entry recording that the current user viewed the supplier NIF.
    ''' </summary>
    Private Sub LogRGPD()

        'rgpd
        'só publicar log se nipc preenchido e proveniente de terceiro da adesão
        If UserSession.GetFromSession().TipoUtilizadorProgramaInovar = False AndAlso txtNIPCFornecedor.Text.Trim <> "" Then

            'permite obter dados do registo pais ao alterar dados dos dependentes de identificação
            Dim infoMembership As System.Web.Security.MembershipUser = System.Web.Security.Membership.GetUser(UserSession.GetFromSession().IDUtilizadorPrograma)

            'origem
            Dim logEntidade As New MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade(UserSession.GetFromSession().NomeUtilizador, "", "", "", "", "", MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade.RGPD_Tipo.Academia, infoMembership.UserName)

            'destino
            Dim listaDestino As New List(Of MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade)
            ' The person viewed is the name in the text box when one was filled; otherwise it is
            ' the selected combo text.
            listaDestino.Add(New MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade(If(txtFornecedor.Text.Trim <> "", txtFornecedor.Text, cmbFornecedor.GetItemText(cmbFornecedor.SelectedItem))))

            'valores campos
            Dim listaValorcamposChanged As New List(Of String)
            listaValorcamposChanged.Add("NIF")

            'grava log
            Dim logRGPD As New MembershipRolesProfiles.RGPD.RGPD_Log(MilaLia.Core.Web.Extensions.UI.General.GetCallerIP(Me), Now, "InovarFSE", "DocumentosGerais", listaDestino, logEntidade, listaValorcamposChanged)

            ' The log is saved through the Gescola connection string.
            Dim rgrdlogger As New MembershipRolesProfiles.RGPD.RGPD_Logger(SQL.GetConnectionString([Shared].BdItem.Gescola))
            rgrdlogger.SaveLog(logRGPD)

        End If

    End Sub

    ''' <summary>
    ''' Lists only the rubrics that the active project has in use in its amount summaries, with each
    ''' rubric shown once.
    ''' </summary>
    Private Sub FillComboSubRubrica()

        Dim LinhasProjecto = DB.Select().From(DAL.ResumoMontantesRubrica.Schema).Where(DAL.ResumoMontantesRubrica.Columns.Fk_Projecto).IsEqualTo(myProjecto.Pk_Projecto).And(DAL.ResumoMontantesRubrica.Columns.EmUso).IsEqualTo(True).ExecuteAsCollection(Of ResumoMontantesRubricaCollection)()

        ' Reduces the summary rows to distinct rubric keys, so a rubric used by several rows gives
        ' a single combo entry.
        Dim idRubricas = MilaLia.Core.Extensions.Collections.Lists.Distinct(Of DAL.ResumoMontantesRubrica, Integer)(LinhasProjecto, DAL.ResumoMontantesRubrica.Columns.Fk_RubricaEstruturaCustos)

        Dim listaSubRubricas = DB.Select().From(RubricaEstruturaCustos.Schema).Where(RubricaEstruturaCustos.Columns.Pk_RubricaEstruturaCustos).In(idRubricas).ExecuteAsCollection(Of RubricaEstruturaCustosCollection)()

        'dataset da combo
        Dim dtSuper As New DataTable
        dtSuper.Columns.Add("Key", GetType(Integer))
        dtSuper.Columns.Add("Value", GetType(String))
        dtSuper.AcceptChanges()

        For Each rub As RubricaEstruturaCustos In listaSubRubricas
            ' The display text is the rubric code and name joined by " - "; the key is the rubric
            ' primary key.
            dtSuper.Rows.Add(rub.Pk_RubricaEstruturaCustos, rub.Rubrica + " - " + rub.Designacao)
            dtSuper.AcceptChanges()
        Next

        Me.cmbSubRubrica.DisplayMember = "Value"
        Me.cmbSubRubrica.ValueMember = "Key"
        Me.cmbSubRubrica.DataSource = dtSuper
        ' Starts with no selection, so CmdGravar_Click rejects the form until a rubric is chosen.
        Me.cmbSubRubrica.SelectedIndex = -1
        cmbSubRubrica.TrySetAutoDropDownWidth()

    End Sub

    ''' <summary>
    ''' Rebinds the supplier combo from all suppliers, sorted by display text, with no selection.
    ''' </summary>
    Private Sub FillComboFornecedor()

        ' Cleared during binding so that cmbFornecedor_SelectedValueChanged does not overwrite the
        ' NIPC with values from the binding.
        jaPreencheuFornecedores = False

        Dim ListaFornecedores = (New FornecedorCollection).Load
        Dim dtSuper As New DataTable
        dtSuper.Columns.Add("ID", GetType(Integer))
        dtSuper.Columns.Add("Value", GetType(String))
        dtSuper.AcceptChanges()

        For Each fornecedor As Fornecedor In ListaFornecedores
            ' A NIF whose Utils.CDouble value is non-zero is appended, as in "Name (NIF: 123)";
            ' when it is 0 only the name is shown.
            dtSuper.Rows.Add(fornecedor.Pk_Fornecedor, fornecedor.Designacao & If(Utils.CDouble(fornecedor.NIF) = 0, "", " (NIF: " & fornecedor.NIF & ")"))
        Next

        'ordena por designação
        Dim DvSortedList As DataView = dtSuper.Sort("Value")

        ' Set cmbFornecedor.DataSource
        Me.cmbFornecedor.DisplayMember = "Value"
        Me.cmbFornecedor.ValueMember = "ID"
        Me.cmbFornecedor.DataSource = DvSortedList
        Me.cmbFornecedor.SelectedIndex = -1

        jaPreencheuFornecedores = True

    End Sub

    ''' <summary>
    ''' Validates the input, collecting every message before warning the user once.
    ''' </summary>
    Private Sub CmdGravar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdGravar.Click

        Dim Erro As String = ""

        If IsDate(txtDataLancamento.Text) = False Then
            Erro = "Data lançamento invalida!" + vbCrLf
        End If
        ' "  -  -" is the text of an empty date mask, so a blank expense or payment date is
        ' allowed; only the posting date is required.
        If IsDate(txtDataDocumentoDespesa.Text) = False And txtDataDocumentoDespesa.Text <> "  -  -" Then
            Erro = Erro + "Data documento despesa invalida!" + vbCrLf
        End If
        If IsDate(txtDataDocumentoPagamento.Text) = False And txtDataDocumentoPagamento.Text <> "  -  -" Then
            Erro = Erro + "Data do pagamento do documento invalida!" + vbCrLf
        End If

        If txtNIPCFornecedor.Text = "" Then Erro = Erro + "Não introduziu o NIPC." + vbCrLf
        ' The message differs by whether RDF documents come from the accounting module or are
        ' typed by hand.
        If txtNumeroDocumentoRDF.Text = "" Then
            If ApplicationHelper.GetFromApplication().TemInovarContabilidade Then
                Erro = Erro + "Não escolheu um documento RDF." + vbCrLf
            Else
                Erro = Erro + "Não introduziu um numero RDF"
            End If

        End If
        If cmbSubRubrica.SelectedValue Is Nothing Then Erro = Erro + "Não escolheu a rubrica." + vbCrLf

        If txtValorDocumento.Text = "" Then Erro = Erro + "Não introduziu o valor do documento." + vbCrLf
        If txtPercentagemImputacao.Text = "" Then Erro = Erro + "Não introduziu a percentagem de imputação." + vbCrLf
        If txtValorImputado.Text = "" Then Erro = Erro + "Não calculou o valor de imputacao."

        If Erro <> "" Then
            MyMsg.W(Erro)
            Exit Sub
        End If

        ' A payment date earlier than the expense date asks for confirmation, and Grava runs only
        ' as the callback of that question.
        If IsDate(txtDataDocumentoDespesa.Text) AndAlso IsDate(txtDataDocumentoPagamento.Text) AndAlso CDate(txtDataDocumentoPagamento.Text) < CDate(txtDataDocumentoDespesa.Text) Then
            MyMsg.YN("A data de pagamento é inferior à data do documento, deseja continuar?", AddressOf Me.Grava)
        Else
            Grava()
        End If

    End Sub

    ''' <summary>
    ''' Copies the controls into the document, saves it, and then replaces its course links.
    ''' </summary>
    Private Sub Grava()

        If myIdRDF <> 0 Then myDocumento.FK_RDF = myIdRDF
        myDocumento.NumeroDocGeral = txtNumeroDocumentoRDF.Text
        myDocumento.Fk_Projecto = myProjecto.Pk_Projecto
        myDocumento.Fk_SubRubrica = CInt(cmbSubRubrica.SelectedValue)
        ' With no supplier selected, CInt(Nothing) stores 0.
        myDocumento.Fk_Fornecedor = CInt(Me.cmbFornecedor.SelectedValue)
        myDocumento.FornecedorEEstrangeiro = rdoSimFornecedorEstrangeiro.Checked
        myDocumento.TipoDocPagamento = Me.cmbTipoDocumentoPagamento.SelectedValue
        myDocumento.TipoDocDespesa = Me.cmbTipoDocumentoDespesa.SelectedValue
        myDocumento.Fk_MEFF = myMeff.Pk_MEFF
        myDocumento.NIPCFornecedor = txtNIPCFornecedor.Text.ToString
        myDocumento.NumeroContaContabGeral = txtNumeroContaContabGeral.Text
        myDocumento.ValorDocumento = txtValorDocumento.Text
        myDocumento.TaxaImputacao = txtPercentagemImputacao.Text
        myDocumento.ValorImputado = txtValorImputado.Text
        myDocumento.NumeroDocDespesa = txtNumeroDocumentoDespesa.Text
        myDocumento.NumeroDocPagamento = txtNumeroDocumentoPagamento.Text
        myDocumento.DescricaoDespesa = txtDescricaoDespesa.Text
        ' Each date flag is cleared first, and a date is assigned only when its box is not the
        ' empty mask.
        myDocumento.DataDocPagamentoHasValue = False
        If txtDataDocumentoPagamento.Text <> "  -  -" Then myDocumento.DataDocPagamento = txtDataDocumentoPagamento.Text
        myDocumento.DataDocDespesaHasValue = False
        If txtDataDocumentoDespesa.Text <> "  -  -" Then myDocumento.DataDocDespesa = txtDataDocumentoDespesa.Text
        myDocumento.DataDocGeral = txtDataLancamento.Text
        ' Saving first gives a new document the key that the course links below need.
        myDocumento.Save()

        Dim guardarCursos As New DocumentoDaAccaoCollection
        If ListaPk_CursosParaGuardar IsNot Nothing Then
            ' Existing links are deleted before the pending list is inserted, so the saved links
            ' match the list exactly.
            DocumentoDaAccao.Delete(DocumentoDaAccao.Columns.Fk_Documento, myDocumento.Pk_Documento)
            For Each Curso In ListaPk_CursosParaGuardar

                Dim item As New DocumentoDaAccao
                item.Fk_Documento = myDocumento.Pk_Documento
                item.Fk_Accao = Curso
                guardarCursos.Add(item)

            Next
            guardarCursos.BatchSave()
        End If

        ' Other open forms learn of the save through the bus; the session id identifies the
        ' sender.
        MilaLia.Core.Bus.WeakReferenceBus.Instance().Publish(New Message.DocumentoSaved(Me.SessionId, myDocumento))

        Close()
        Dispose()

        ' The caller receives the document only after this form has been closed and disposed.
        myUpdateAction.Invoke(myDocumento)

    End Sub

    ''' <summary>
    ''' Opens the RDF picker for the project; a chosen record comes back through Preenche.
    ''' </summary>
    Private Sub cmdProcuraRDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProcuraRDF.Click

        Dim frmProcuraDoc As New J_EscolheDocRDF()
        frmProcuraDoc.PopulateForm(myProjecto, AddressOf Me.Preenche)
        frmProcuraDoc.ShowDialog()

    End Sub

    ''' <summary>
    ''' Identifies this form to the message bus by its session id.
    ''' </summary>
    Public ReadOnly Property Identity As String Implements MilaLia.Core.Bus.IHandle(Of Message.CursosAdicionadosAoDocumento).Identity
        Get
            Return MyBase.SessionId
        End Get
    End Property

    ''' <summary>
    ''' Loads an RDF record into the form and locks the supplier, plus each field that the record
    ''' supplies.
    ''' </summary>
    Private Sub Preenche(ByVal Doc As DocumentosRDFView)

        ' Rebinding first makes sure the record's supplier is in the combo before it is selected
        ' below.
        FillComboFornecedor()

        myIdRDF = Doc.IDRDF

        Me.cmbFornecedor.Enabled = False
        If Doc.DataPagamento <> "" Then Me.txtDataDocumentoPagamento.Enabled = False
        If Doc.DataDespesa <> "" Then Me.txtDataDocumentoDespesa.Enabled = False
        If Doc.DataRegisto <> "" Then Me.txtDataLancamento.Enabled = False
        If Doc.NumDocRDF <> Nothing Then Me.txtNumeroDocumentoRDF.Enabled = False
        If Doc.NFactura <> "" Then Me.txtNumeroDocumentoDespesa.Enabled = False
        If Doc.Valor <> Nothing Then Me.txtValorDocumento.Enabled = False

        If Doc.TipoPagamento = 2 Then
            'a pedido do cliente, nunca colocar no nº de documento de pagamento o nome do fornecedor:
            Me.cmbTipoDocumentoPagamento.SelectedValue = TipoDocPagamento.TransferênciaBancária
            Me.txtNumeroDocumentoPagamento.Text = Doc.NFactura
        End If

        Me.txtNumeroDocumentoDespesa.Text = Doc.NFactura
        Me.txtNumeroDocumentoPagamento.Text = Doc.NFactura
        Me.txtDataDocumentoDespesa.Text = Doc.DataDespesa
        Me.txtDataDocumentoPagamento.Text = Doc.DataPagamento
        Me.txtDataLancamento.Text = Doc.DataRegisto
        Me.txtNIPCFornecedor.Text = Doc.NC
        Me.txtNumeroContaContabGeral.Text = Doc.ClassfEconomicaRDF

        ' RDF records are always set as an invoice paid by bank transfer.
        Me.cmbTipoDocumentoDespesa.SelectedValue = TipoDocDespesa.Factura
        Me.cmbTipoDocumentoPagamento.SelectedValue = TipoDocPagamento.TransferênciaBancária

        ' Maps the RDF's tax number and external supplier id to the local supplier key.
        Dim idFornecedor As Integer = New DocumentosRDFService().GetPkFornecedor(Doc.NC, Doc.IDFornecedor)
        Me.cmbFornecedor.SelectedValue = idFornecedor

        Me.txtValorDocumento.Text = Doc.Valor
        Me.txtNumeroDocumentoRDF.Text = Doc.NumDocRDF

        ' Fills the imputed value from the RDF amount and the current percentage.
        CalculaValorImputacao()

    End Sub

    ''' <summary>
    ''' Registers with the bus so React gets the course list, and makes the save button the dirty
    ''' warning target.
    ''' </summary>
    Private Sub J_InserirDocumento_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.txtPercentagemImputacao.Validator = Utils.PositiveDecimal
        MilaLia.Core.Bus.WeakReferenceBus.Instance().Register(Of Message.CursosAdicionadosAoDocumento)(Me)
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub

    ''' <summary>
    ''' A percentage above 100 is refused and the imputed value is left unchanged; for example,
    ''' "120" only shows the warning.
    ''' </summary>
    Private Sub txtPercentagemImputacao_EnterKeyDown(sender As Object, e As EventArgs) Handles txtPercentagemImputacao.EnterKeyDown

        If Trim(txtPercentagemImputacao.Text) > 100 Then
            MyMsg.W("A percentagem da imputação não pode ser superior a 100%")
            Exit Sub
        End If

        CalculaValorImputacao()

    End Sub

    ''' <summary>
    ''' Imputed value = document value / 100 × percentage, rounded to two places. Example: 250 and
    ''' 40 give 2.5 × 40 = 100.
    ''' </summary>
    Private Sub CalculaValorImputacao()

        If txtValorDocumento.Text <> "" And IsNumeric(txtValorDocumento.Text) Then

            ' Dots typed in either box are replaced with commas and written back before
            ' conversion.
            If txtValorDocumento.Text.Contains(".") Then txtValorDocumento.Text = txtValorDocumento.Text.Replace(".", ",")
            If txtPercentagemImputacao.Text.Contains(".") Then txtPercentagemImputacao.Text = txtPercentagemImputacao.Text.Replace(".", ",")
            Dim calc = CDbl(txtValorDocumento.Text) / 100 * CDbl(txtPercentagemImputacao.Text)
            Me.txtValorImputado.Text = Math.Round(calc, 2)

        End If

    End Sub

    ''' <summary>
    ''' Same calculation as CalculaValorImputacao, run when Enter is pressed in the value box, but
    ''' without rewriting dots.
    ''' </summary>
    Private Sub txtValorDocumento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValorDocumento.EnterKeyDown

        If txtValorDocumento.Text <> "" And IsNumeric(txtValorDocumento.Text) Then
            Dim calc = CDbl(txtValorDocumento.Text) / 100
            Me.txtValorImputado.Text = Math.Round(calc * CDbl(txtPercentagemImputacao.Text), 2)
        End If

    End Sub

    ''' <summary>
    ''' Opens the course picker, either for the courses still waiting to be saved or for the
    ''' document's trainee or trainer.
    ''' </summary>
    Private Sub btnCursos_Click(sender As Object, e As EventArgs) Handles btnCursos.Click

        'Ir buscar os ids dos cursos

        If ListaPk_CursosParaGuardar IsNot Nothing Then

            ' Courses were already picked but not yet saved, so the picker reopens on that list.
            Dim FrmCursos As New J_AdicionaCursosDocumentos
            FrmCursos.PopulateFormParaCursosAindaNaoGravados(ListaPk_CursosParaGuardar)
            FrmCursos.ShowDialog()

        Else

            Dim idformador = 0
            Dim ehEventual = False
            Dim idDocumento = 0
            Dim isfornecedor = False

            If myDocumento IsNot Nothing Then idDocumento = myDocumento.Pk_Documento

            ' myFormando is only loaded for existing documents. For a new document the picker gets
            ' no trainer, not eventual and not a supplier.
            If myFormando IsNot Nothing Then

                ' A trainee id goes in as the trainer id when there is no trainer. A trainer key
                ' goes in with the eventual flag set.
                If myFormando.Id <> 0 And myFkFormador = 0 Then idformador = myFormando.Id
                If myFormando.Id = 0 And myFkFormador <> 0 Then
                    idformador = myFkFormador
                    ehEventual = True
                End If
                If myDocumento.Fk_Fornecedor <> 0 Then isfornecedor = True

            End If

            Dim FrmCursos As New J_AdicionaCursosDocumentos
            FrmCursos.PopulateForm(myProjecto, idformador, ehEventual, idDocumento, isfornecedor)
            FrmCursos.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Receives the courses chosen in the picker; Grava writes them when the document is saved.
    ''' </summary>
    Public Sub React(message As Message.CursosAdicionadosAoDocumento) Implements MilaLia.Core.Bus.IHandle(Of Message.CursosAdicionadosAoDocumento).React

        ListaPk_CursosParaGuardar = message.Cursos

    End Sub

    ''' <summary>
    ''' Pressing Enter or leaving the imputed value box recalculates the percentage from it.
    ''' </summary>
    Private Sub txtValorImputado_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorImputado.EnterKeyDown

        CalculaTaxaDeImputacao(UtilService.CDouble(txtValorDocumento.Text), UtilService.CDouble(txtValorImputado.Text))

    End Sub

    Private Sub txtValorImputado_LostFocus(sender As Object, e As EventArgs) Handles txtValorImputado.LostFocus
        CalculaTaxaDeImputacao(UtilService.CDouble(txtValorDocumento.Text), UtilService.CDouble(txtValorImputado.Text))
    End Sub

    ''' <summary>
    ''' percentagem de imputação
    ''' para criados manualmente: calcula a taxa de imputação a partir do valor de imputação
    ''' Para documentos gerados automaticamente este método é usado apenas para origens novas de documentos
    ''' pois este cálculo é feito no microserviço de imputação importações afetação
    ''' </summary>
    ''' <param name="ValorDocumento"></param>
    ''' <param name="ValorImputado"></param>
    Private Sub CalculaTaxaDeImputacao(ValorDocumento As Double, ValorImputado As Double)

        ' An imputed value above the document value is rejected and reset to 0, so the percentage
        ' becomes 0.
        If ValorImputado > ValorDocumento Then
            MyMsg.W("O valor imputado não pode ser superior ao valor do documento!")
            txtValorImputado.Text = 0
            ValorImputado = 0
        End If

        ' Percentage = imputed value / (document value / 100), rounded to two places. Example: 200
        ' and 50 give 50 / 2 = 25.
        Dim valor_UmPorCento As Double = ValorDocumento / 100
        Dim Resultado As Double
        Resultado = ValorImputado / valor_UmPorCento
        txtPercentagemImputacao.Text = Math.Round(Resultado, 2)

    End Sub

    ''' <summary>
    ''' Opens the new-supplier form; its PassaFornecedor event returns the created supplier.
    ''' </summary>
    Private Sub btAddForn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btAddForn.Click

        Dim FrmInsereFornecedor = New J_InsereFornecedor
        AddHandler FrmInsereFornecedor.PassaFornecedor, AddressOf RecebeFornecedor
        FrmInsereFornecedor.ShowDialog()

    End Sub

    ''' <summary>
    ''' Rebinds so the new supplier is in the list, then selects it and shows its NIF.
    ''' </summary>
    Private Sub RecebeFornecedor(ByVal idFornecedor As Integer, ByVal nif As String)

        FillComboFornecedor()

        cmbFornecedor.SelectedValue = idFornecedor
        txtNIPCFornecedor.Text = nif

    End Sub

    ''' <summary>
    ''' Looks up the supplier by the typed NIF and selects it in the combo.
    ''' </summary>
    Private Sub txtNIPCFornecedor_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNIPCFornecedor.EnterKeyDown

        Dim myFornecedor = New Fornecedor(Fornecedor.Columns.NIF, txtNIPCFornecedor.Text)
        If myFornecedor Is Nothing Then
            MyMsg.W("NIF inválido!")
            txtNIPCFornecedor.Text = ""
        End If

        ' A key of 0 means no supplier has that NIF, so the box is cleared after the warning.
        If myFornecedor.Pk_Fornecedor = 0 Then
            MyMsg.W("NIF inválido!")
            txtNIPCFornecedor.Text = ""
        End If

        cmbFornecedor.SelectedValue = myFornecedor.Pk_Fornecedor

    End Sub

    ''' <summary>
    ''' Copies the selected supplier's NIF into the NIPC box when it has one; a supplier without a
    ''' NIF leaves the box as it is.
    ''' </summary>
    Private Sub cmbFornecedor_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbFornecedor.SelectedValueChanged

        If jaPreencheuFornecedores = False Then Exit Sub

        Dim fornecedor = New Fornecedor(cmbFornecedor.SelectedValue)
        If fornecedor.NIF IsNot Nothing AndAlso fornecedor.NIF <> "" Then txtNIPCFornecedor.Text = fornecedor.NIF

    End Sub

    ''' <summary>
    ''' Only with the accounting module: finds the RDF with the typed number in the current year and
    ''' loads it through Preenche.
    ''' </summary>
    Private Sub txtNumeroDocumentoRDF_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumeroDocumentoRDF.EnterKeyDown

        If ApplicationHelper.GetFromApplication().TemInovarContabilidade = False Then Exit Sub

        Dim svc As New ContabilidadeDAL.DAL.FSEService
        Dim numeroRDF As Integer
        ' Text that is not a whole number is ignored silently. For example, typing "15" searches
        ' the current year for RDF 15.
        If Not Integer.TryParse(txtNumeroDocumentoRDF.Text, numeroRDF) Then Exit Sub
        Dim list = svc.GetDocumentosRDF(Now.Date.Year, numeroRDF)

        If list.Count = 0 Then

            MyMsg.W("Não foi encontrado nenhum documento.")

        Else

            ' When several records match, the first one is used.
            Dim Encargo = list(0)

            Dim Servfornecedores = New ContabilidadeDAL.DAL.FornecedorService
            Dim dadosFornecedorContabilidade = Servfornecedores.GetDadosFornecedor(Encargo.FK_Fornecedor)

            Dim nif = dadosFornecedorContabilidade.NIF_Fornecedor
            Dim pk_id = Encargo.FK_Fornecedor

            'backofice
            If Encargo.FK_PessoalFornecedor <> 0 Then
                Dim myPessoal = New InovarDal.DALPESSOAL.Pessoal(Encargo.FK_PessoalFornecedor)
                pk_id = Encargo.FK_PessoalFornecedor
                nif = myPessoal.Cf
            End If

            'colaboradores extra colégio
            If Encargo.FK_AlunoFornecedor <> 0 Then
                Dim myaluno = New InovarDal.DALIDENT.IdentAluno(Encargo.FK_AlunoFornecedor)
                pk_id = Encargo.FK_AlunoFornecedor
                nif = myaluno.NFiscal
            End If

            Dim tipo = ""
            ' Supplier types "A" and "P" are kept; any other value is sent as "C".
            Select Case dadosFornecedorContabilidade.Tipo_Fornecedor
                Case "A"
                    tipo = "A"
                Case "P"
                    tipo = "P"
                Case Else
                    tipo = "C"
            End Select

            Dim doc As New DocumentosRDFView(Encargo.PK_Encargo, Encargo.Numero_RDF, _
                                             pk_id, dadosFornecedorContabilidade.Nome_Fornecedor, 0, _
                                             Encargo.Valor_TotalComIva, _
                                             Encargo.Data_RDF, _
                                             Encargo.Data_Pagamento, _
                                             Encargo.Numero_Fatura, tipo, nif, dadosFornecedorContabilidade.NIB_Fornecedor, _
                                             Encargo.Classificacao_Economica, _
                                             Encargo.Data_Fatura, 0)

            Me.Preenche(doc)

        End If

    End Sub

End Class
