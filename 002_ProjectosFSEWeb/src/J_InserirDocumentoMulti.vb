' Collects several RDF documents into a grid and saves each one as a Documento for the active
' project and a chosen MEFF. PopulateForm must run first: it stores the MEFF, the project and the
' callback, and fills the sub-rubrica combo, the grid's type columns and the imputation rate. Rows
' are added only through Preenche, which is reached from the search dialog callback, from a bus
' message, or from a typed RDF number looked up in accounting. Saving writes each row, closes the
' form and hands the saved list to the callback.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web.Extensions.UI
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.Dto
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Extensions.Collections
Imports ProjectosFSE.Web.Message

Public Class J_InserirDocumentoMulti
    Inherits MilaLia.Core.Web.FormBase
    Implements IHandle(Of DocRDFEscolhido)


#Region "Properties"

    Dim jaPreencheuFornecedores As Boolean = False
    ''' <summary>
    ''' Set by PopulateForm and invoked once by CmdGravar_Click, after the form is closed.
    ''' </summary>
    Public myUpdateAction As Action(Of List(Of Documento))

    ''' <summary>
    ''' Both are set in PopulateForm and read by GravaDocumento, so saving before PopulateForm fails
    ''' on them.
    ''' </summary>
    Private myProjecto As Projecto
    Private myMeff As MEFF


#End Region


    ''' <summary>
    ''' Turned off while PopulateForm fills controls, and turned back on only when an active project
    ''' exists.
    ''' </summary>
    Private dirtyWarning As WarningOnDirty = New WarningOnDirty

    Public Sub PopulateForm(MeffSelecionado As MEFF, ByVal updateAction As Action(Of List(Of Documento)))

        Styler.ForceApply(Me)
        'Desligar warning ao sair do formulário'
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        myUpdateAction = updateAction
        myMeff = MeffSelecionado
        myProjecto = SessionData.ProjectoActivo
        ' With no active project the combos stay empty and the warning stays off, so saving stops
        ' at the sub-rubrica check.
        If myProjecto IsNot Nothing Then
            FillComboSubRubrica()
            dgtTipoDocDespesa.FillWithTipoDocumentoDespesa()
            dgtTipoDocPagamento.FillWithTipoDocumentoPagamento()

            ' CalculaValorImputacao reads this text for every row, so it must be set before any
            ' document is added.
            txtPercentagemImputacao.Text = SessionData.ProjectoActivo.TaxaImputacao
            'Activar warning ao sair do formulário'
            dirtyWarning.SetWarningsToEnableTo(True)

        End If

    End Sub

    Private Sub FillComboSubRubrica()



        'buscar as subrubricas disponíveis'
        Dim LstSubRubricas = DB.Select().From(DAL.ResumoMontantesRubrica.Schema).Where(DAL.ResumoMontantesRubrica.Columns.Fk_Projecto).IsEqualTo(myProjecto.Pk_Projecto).And(DAL.ResumoMontantesRubrica.Columns.EmUso).IsEqualTo(True).ExecuteAsCollection(Of ResumoMontantesRubricaCollection)()

        ' Duplicate rubric ids are removed, so each sub-rubrica appears in the combo only once.
        Dim LstIdSubRubricas = Lists.Distinct(Of DAL.ResumoMontantesRubrica, Integer)(LstSubRubricas, DAL.ResumoMontantesRubrica.Columns.Fk_RubricaEstruturaCustos)

        Dim subrubricas As RubricaEstruturaCustosCollection = DB.Select().From(RubricaEstruturaCustos.Schema).Where(RubricaEstruturaCustos.Columns.Pk_RubricaEstruturaCustos).In(LstIdSubRubricas).ExecuteAsCollection(Of RubricaEstruturaCustosCollection)()
        Dim dt As New DataTable()
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        ' Key 0 is the placeholder that CmdGravar_Click rejects as no selection.
        dt.Rows.Add(0, "<Escolher>")


        For Each item In subrubricas
            ' Shown as "Rubrica - Designacao" and keyed by the rubric's primary key.
            dt.Rows.Add(item.Pk_RubricaEstruturaCustos, item.Rubrica & " - " & item.Designacao)
            dt.AcceptChanges()
        Next

        cmbSubRubrica.DisplayMember = "Value"
        cmbSubRubrica.ValueMember = "Key"
        cmbSubRubrica.DataSource = dt


    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        ' A missing selection or the placeholder key 0 stops the save before anything is written.
        If cmbSubRubrica.SelectedValue Is Nothing OrElse cmbSubRubrica.SelectedValue = 0 Then
            MyMsg.W("Não selecionou uma sub rubrica.")
            Exit Sub
        End If

        Dim lst As New List(Of Documento)

        ' Each row's Tag holds the view stored by Preenche. Rows are saved one at a time in grid
        ' order, and an empty grid gives an empty list.
        For Each r As DataGridViewRow In DG.Rows
            Dim DocRDF As DocumentosRDFView = r.Tag
            lst.Add(GravaDocumento(DocRDF, r.Index))
        Next

        ' The form is closed and disposed before the callback runs, so the callback must not rely
        ' on this form's controls.
        Me.Close()
        Me.Dispose()


        myUpdateAction.Invoke(lst)


    End Sub

    ''' <summary>
    ''' Merges the RDF view with values that can differ per row (payment type, expense type, imputed
    ''' value) and with form-wide values (sub-rubrica, rate, project, MEFF).
    ''' </summary>
    Private Function GravaDocumento(Doc As DocumentosRDFView, rowIndex As Integer) As Documento


        Dim nDoc As New Documento
        ' Resolves the local supplier key from the NIF and the supplier id carried by the view.
        Dim Fornecedor = New DocumentosRDFService().GetPkFornecedor(Doc.NC, Doc.IDFornecedor)

        nDoc.FK_RDF = Doc.IDRDF
        ' Each document takes the RDF number of its own row.
        nDoc.NumeroDocGeral = Doc.NumDocRDF
        nDoc.Fk_Projecto = myProjecto.Pk_Projecto
        nDoc.Fk_SubRubrica = cmbSubRubrica.SelectedValue
        nDoc.Fk_Fornecedor = Fornecedor
        nDoc.FornecedorEEstrangeiro = False
        nDoc.TipoDocPagamento = DG.Rows(rowIndex).Cells(dgtTipoDocPagamento.Index).Value
        nDoc.TipoDocDespesa = DG.Rows(rowIndex).Cells(dgtTipoDocDespesa.Index).Value
        nDoc.Fk_MEFF = myMeff.Pk_MEFF
        nDoc.NIPCFornecedor = Doc.NC
        nDoc.NumeroContaContabGeral = Doc.ClassfEconomicaRDF
        nDoc.ValorDocumento = Doc.Valor
        nDoc.TaxaImputacao = txtPercentagemImputacao.Text
        ' Uses the grid cell rather than recomputing, so a value the user edited in the grid is
        ' what gets stored.
        nDoc.ValorImputado = CType(DG.Rows(rowIndex).Cells(dgtValor.Index).Value, Double)
        nDoc.NumeroDocDespesa = Doc.NFactura
        ' Both the expense number and the payment number come from the invoice number.
        nDoc.NumeroDocPagamento = Doc.NFactura

        nDoc.DescricaoDespesa = ""
        ' The flags are cleared first, and a date is assigned only when its text parses as a date.
        nDoc.DataDocPagamentoHasValue = False
        If IsDate(Doc.DataPagamento) Then
            nDoc.DataDocPagamento = Doc.DataPagamento
        End If
        nDoc.DataDocDespesaHasValue = False
        If IsDate(Doc.DataDespesa) Then
            nDoc.DataDocDespesa = Doc.DataDespesa
        End If

        nDoc.DataDocGeral = Doc.DataRegisto
        ' Persisted before returning, so every document passed to the callback is already saved.
        nDoc.Save()


        Return nDoc

    End Function


    Private Sub cmdProcuraRDF_Click(sender As Object, e As EventArgs) Handles cmdProcuraRDF.Click

        Dim frm As New J_EscolheDocRDF
        ' The dialog adds each chosen document through Preenche, so the duplicate check applies.
        frm.PopulateForm(myProjecto, AddressOf Preenche)
        frm.ShowDialog()


    End Sub


    Public ReadOnly Property Identity As String Implements IHandle(Of DocRDFEscolhido).Identity
        Get
            Return SessionId
        End Get
    End Property

    ''' <summary>
    ''' Bus messages also go through Preenche, so a document chosen elsewhere is checked for
    ''' duplicates like any other.
    ''' </summary>
    Public Sub React(message As DocRDFEscolhido) Implements IHandle(Of DocRDFEscolhido).React
        Preenche(message.Documento)
    End Sub

    Private Sub Preenche(Doc As DocumentosRDFView)

        ' Duplicates are found by IDRDF across all row tags. A repeat only warns and leaves the
        ' grid unchanged.
        If DG.Rows.GetTags(Of DocumentosRDFView)().Any(Function(x) x.IDRDF = Doc.IDRDF) Then
            MyMsg.W("O documento escolhido já se encontra na lista.")
            Return
        End If

        ' New rows default to Factura and bank transfer, and the imputed value is computed from
        ' the current rate.
        DG.Rows.Add(Doc.NumDocRDF, Doc.NomeFornecedor, Doc.Valor, CalculaValorImputacao(Doc.Valor), _
                    Doc.NFactura,
                    TipoDocDespesa.Factura,
                    Doc.DataDespesa,
                    Doc.NFactura,
                    TIpoDocPagamento.TransferênciaBancária,
                    Doc.DataPagamento)
        ' The tag keeps the original view, which both saving and rate recalculation read.
        DG.LastRow().Tag = Doc

    End Sub

    Private Sub J_InserirDocumento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The validator limits the rate field to positive decimals, and the Enter handler enforces
        ' the upper limit.
        txtPercentagemImputacao.Validator = Utils.PositiveDecimal()

        ' Registration lets React receive DocRDFEscolhido messages while this form is alive.
        WeakReferenceBus.Instance().Register(Me)

        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    Private Sub txtPercentagemImputacao_EnterKeyDown(sender As Object, e As EventArgs) Handles txtPercentagemImputacao.EnterKeyDown
        ' VB converts the trimmed text for the comparison. A rate above 100 only warns, and
        ' existing values stay as they were.
        If Trim(txtPercentagemImputacao.Text) > 100 Then
            MyMsg.W("A percentagem da imputação não pode ser superior a 100%")
            Return
        End If

        ' Recomputes every row from the tag's original Valor, which overwrites any imputed value
        ' edited in the grid.
        For Each r As DataGridViewRow In DG.Rows
            Dim Doc As DocumentosRDFView = r.Tag

            r.Cells(dgtValor.Index).Value = CalculaValorImputacao(Doc.Valor)
        Next

    End Sub

    Private Function CalculaValorImputacao(vDoc As Double) As Double

        ' Zero or negative document values give an imputed value of 0.
        If vDoc > 0 Then
            ' The percentage text is read as a decimal. With a 25 rate, a 1234.56 document
            ' gives Math.Round(1234.56 / 100 * 25, 2) = 308.64.
            Return Math.Round((vDoc / 100 * Utils.CDouble(txtPercentagemImputacao.Text)), 2)
        End If

        Return 0.00
    End Function

    ''' <summary>
    ''' Does anything only when the accounting integration flag is set on the application.
    ''' </summary>
    Private Sub txtNumeroDocumentoRDF_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumeroDocumentoRDF.EnterKeyDown

        'ir a BD 
        'preencher documento
        ' Obter os documentos do ContaCorrente e Enc. Financeiros


        If ApplicationHelper.GetFromApplication().TemInovarContabilidade Then

            Try

                Dim contabSv As New ContabilidadeDAL.DAL.FSEService
                ' Only RDF numbers from the current calendar year are searched.
                Dim anoAtual As Integer = Now.Date.Year
                ' Non-numeric text makes CInt throw, and the Catch below turns that into the
                ' generic warning.
                Dim Encargos = contabSv.GetDocumentosRDF(anoAtual, CInt(txtNumeroDocumentoRDF.Text))
                If Encargos.Count = 0 Then
                    MyMsg.W("Não foi encontrado nenhum documento.")
                    Return
                End If
                Dim Encargo As ContabilidadeDAL.DALDTOs.DTOEncargo
                ' Only the first match is used when several documents share the number.
                Encargo = Encargos(0)
                Dim DtoF As ContabilidadeDAL.DALDTOs.DTOFornecedor = New ContabilidadeDAL.DAL.FornecedorService().GetDadosFornecedor(Encargo.FK_Fornecedor)
                Dim NIF_Fornecedor = DtoF.NIF_Fornecedor
                Dim FK_FornecedorVisaoIdentVisaoBasica As Integer = Encargo.FK_Fornecedor
                ' se não é um Fornecedor Especial
                If Encargo.FK_PessoalFornecedor <> 0 Then
                    Dim Pess As New InovarDal.DALPESSOAL.Pessoal(Encargo.FK_PessoalFornecedor)
                    FK_FornecedorVisaoIdentVisaoBasica = Encargo.FK_PessoalFornecedor
                    NIF_Fornecedor = Pess.Cf
                End If
                If Encargo.FK_AlunoFornecedor <> 0 Then
                    Dim Ident As New InovarDal.DALIDENT.IdentAluno(Encargo.FK_AlunoFornecedor)
                    FK_FornecedorVisaoIdentVisaoBasica = Encargo.FK_AlunoFornecedor
                    NIF_Fornecedor = Ident.NFiscal
                End If

                Dim TipoFornecedor As String = ""
                ' Only "A" and "P" are kept as they are. Every other supplier type becomes "C".
                Select Case DtoF.Tipo_Fornecedor
                    Case "A"
                        TipoFornecedor = "A"
                    Case "P"
                        TipoFornecedor = "P"
                    Case Else
                        TipoFornecedor = "C"
                End Select

                Dim myDTODocumentosRDF As New ProjectosFSE.Dto.DocumentosRDFView(Encargo.PK_Encargo, Encargo.Numero_RDF, _
                                                                                 FK_FornecedorVisaoIdentVisaoBasica,
                                                            DtoF.Nome_Fornecedor,
                                                            0,
                                                            Encargo.Valor_TotalComIva,
                                                            Encargo.Data_RDF,
                                                            Encargo.Data_Pagamento,
                                                            Encargo.Numero_Fatura,
                                                            TipoFornecedor,
                                                            NIF_Fornecedor,
                                                            DtoF.NIB_Fornecedor,
                                                            Encargo.Classificacao_Economica,
                                                            Encargo.Data_Fatura, 0
                                                                 )
                ' Goes through Preenche, so a number already in the grid is rejected as a
                ' duplicate.
                Preenche(myDTODocumentosRDF)


            Catch ex As Exception
                ' Any failure in the lookup, conversion or construction shows this single warning
                ' and adds no row.
                MyMsg.W("Não foi possível adicionar o documento.")
            End Try


        End If

    End Sub

End Class
