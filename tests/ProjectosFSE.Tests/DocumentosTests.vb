Imports System.IO
Imports System.Reflection
Imports System.Xml
Imports MilaLia.Core.Shared
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web
Imports Xunit
Imports WF = System.Windows.Forms

''' <summary>
''' The expense documents (menu "Documentos"), as a new user reaches them: log in, the class of the
''' professional project brought from the suite, the accounting on or off in the settings.
''' </summary>
Public Class DocumentosTests

    <Fact>
    Public Sub DocumentoIndividualSemContabilidadeEscolheOMEFFEFicaNaLista()
        ' The accounting is off, so the only prompt at save time is the MEFF choice.
        Dim menu = AbreFormandos(False)
        ' Sub-rubric 8 is shown as 1.8 in the list. The pupil is 1001 and the month is October.
        Dim painel = NovoDocumentoIndividual(menu, 8)
        painel.txtTotalMaterialEstudo.Value = 25.5D
        painel.btnGuardar.PerformClick()
        ' With the accounting off, the MEFF window must be confirmed before the document is
        ' stored.
        Janela(Of J_EscolheMEFFParaGuardarSemContabilidade)().btnGuardar.PerformClick()

        ' The first row's columns 0, 2, 4 and 5 are checked: pupil, sub-rubric and value. The
        ' value is shown with a dot and two decimals.
        Assert.Equal({"Ana Beatriz Costa", "1.8 - Outros encargos", "25.50"}, Celulas(menu.DG, 0, 2, 4, 5))
        Dim doc = (New DocumentoCollection).Load().Single()
        ' No accounting means no expense record, so FK_RDF stays 0.
        Assert.Equal({25.5, 0}, {doc.ValorDocumento, doc.FK_RDF})
        Assert.Equal("02.02.25B", doc.NumeroContaContabGeral)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub DocumentoComContabilidadeRegistaOEncargoEApagarAnulaOSeusValores()
        Dim menu = AbreFormandos(True)
        ' The accounting is on, so saving creates an expense. In these fresh databases that
        ' expense is expected under key 5, which Encargo reads.
        GuardaComContabilidade(menu, 30D)
        Dim rdf = Encargo()
        ' Column 1 shows the general document number, 5, and column 5 shows the value.
        Assert.Equal({"5", "30.00"}, Celulas(menu.DG, 0, 1, 5))
        Assert.Equal(30.0, CDbl(rdf("Valor_TotalComIva")))
        Assert.Equal("FSE - Despesas de outros encargos", rdf("Descricao"))
        Dim doc = (New DocumentoCollection).Load().Single()
        ' The document carries the expense's number as its general number and the expense's key as
        ' FK_RDF.
        Assert.Equal({5.0, CDbl(rdf("PK_Encargo"))}, {CDbl(doc.NumeroDocGeral), CDbl(doc.FK_RDF)})

        menu.DG.CurrentCell = menu.DG.Rows(0).Cells(2)
        menu.cmdRemoverDocumento.PerformClick()
        ' Removal needs the current cell set first and then the yes answer.
        Sim()
        Assert.Equal(0, menu.DG.Rows.Count)
        ' The expense row stays in the accounting, but its total is set to zero.
        Assert.Equal(0.0, CDbl(Encargo()("Valor_TotalComIva")))
        Assert.Empty((New DocumentoCollection).Load())
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub DocumentoComEncargoJaPagoNaoSeApaga()
        Dim menu = AbreFormandos(True)
        GuardaComContabilidade(menu, 30D)
        ' A payment date written straight into the accounting database marks expense 5 as paid.
        MilaLia.Core.SQL.X(BdItem.Contabilidade, "UPDATE M_Encargo SET Data_Pagamento = '2026-12-20' WHERE PK_Encargo = 5")

        menu.DG.CurrentCell = menu.DG.Rows(0).Cells(2)
        menu.cmdRemoverDocumento.PerformClick()
        ' A paid expense blocks removal before any confirmation. Only a message naming the payment
        ' date appears, and the document and the expense total stay as they were.
        Assert.Empty(Ambiente.Janelas(Of MyYesOrNoMessageBox)())
        Assert.Contains("data de pagamento", Janela(Of MyOwnMessageBox)().LblMessageText.Text)
        Assert.Single((New DocumentoCollection).Load())
        Assert.Equal(30.0, CDbl(Encargo()("Valor_TotalComIva")))
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub DocumentosDaTurmaDaoUmDocumentoPorAluno()
        Dim menu = AbreFormandos(False)
        Dim guardados As New List(Of Integer)
        Dim ouvinte = New Ouvinte(Sub(m) guardados.AddRange(m.listaIdDocumento))
        ' The listener collects the document ids that each DocumentoAlunoSaved message carries.
        ' GC.KeepAlive at the end keeps it reachable until the save is done.
        MilaLia.Core.Bus.WeakReferenceBus.Instance().Register(Of Message.DocumentoAlunoSaved)(ouvinte)
        ' A value of 12,50 in every row's dgtTotal of sub-rubric 8 saves one document for each
        ' pupil of the class.
        DocumentosDaTurma(menu, 8, "12,50", "dgtTotal")

        ' The class synchronised from the suite has six pupils, so there are six rows and six
        ' documents.
        Assert.Equal(6, menu.DG.Rows.Count)
        Assert.All(menu.DG.Rows.Cast(Of WF.DataGridViewRow), Sub(r) Assert.Equal("12.50", r.Cells(5).FormattedValue))
        Assert.All((New DocumentoCollection).Load(), Sub(d) Assert.Equal(12.5, d.ValorDocumento))
        ' The ids announced on the bus must be exactly the stored documents, compared after
        ' sorting.
        Assert.Equal((New DocumentoCollection).Load().Select(Function(d) d.Pk_Documento).OrderBy(Function(x) x), guardados.OrderBy(Function(x) x))
        GC.KeepAlive(ouvinte)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub TotaisDosDocumentosPorSubRubrica()
        Dim menu = AbreFormandos(False)
        ' Transport: subsidy + tickets + pass.
        Dim transportes = DocumentosDaTurma(menu, 6, Nothing, Nothing)
        Dim g = DirectCast(transportes, J_CriaDocumentoTurmaTransportes).DGTransportes
        Edita(g, 0, "dgtSubsidio", "2,5")
        Edita(g, 0, "dgtBilhetes", "1,2")
        Edita(g, 0, "dgtPasse", "30")
        ' 2,5 + 1,2 + 30 = 33,7, compared to six decimals to absorb rounding in the double.
        Assert.Equal(33.7, CDbl(g.Rows(0).Cells("dgtTotal").Value), 6)

        ' Grant: twelve IAS over 52 weeks of 5 days at the daily hours, times the training hours.
        Dim bolsa = DirectCast(DocumentosDaTurma(menu, 2, Nothing, Nothing), J_CriaDocumentoTurmaBolsa)
        Edita(bolsa.DGBolsa, 0, "dgtHForm", "100")
        Dim ias = DocumentosServices.GetIAS(2026)
        ' For example, with an IAS of 520: 520 x 12 = 6240; 6240 / 1820 = 3.4286; x 100 = 342.857,
        ' which rounds to 342.86.
        Assert.Equal(Math.Round(ias * 12 / (52 * 5 * 7) * 100, 2), CDbl(bolsa.DGBolsa.Rows(0).Cells("dgtTotal").Value), 6)

        ' Meals: the count typed in one row reaches the rows still at zero; total = meals x unit price.
        Dim alimentacao = DirectCast(DocumentosDaTurma(menu, 5, Nothing, Nothing), J_CriaDocumentoTurmaAlimentacao)
        Edita(alimentacao.DG, 0, "dgtVUni", "1,46")
        Edita(alimentacao.DG, 0, "dgtNRefeicao", "20")
        ' 1,46 x 20 = 29,20 in row 0's total.
        Assert.Equal(29.2, CDbl(alimentacao.DG.Rows(0).Cells("dgtVTotal").Value), 6)
        ' Row 1 was still at zero, so it takes the 20 typed in row 0.
        Assert.Equal(20, CInt(alimentacao.DG.Rows(1).Cells("dgtNRefeicao").Value))

        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub BolsaDaTurmaComAsHorasDeFCTDoMesGuardada()
        Dim menu = AbreFormandos(False)
        ' June, the month of the class's placements (FCT).
        Dim bolsa = DirectCast(DocumentosDaTurma(menu, 2, Nothing, Nothing, 6), J_CriaDocumentoTurmaBolsa)
        ' btCarregarHoras fills each pupil's dgtMedia for June. The six rows must read 7, 7, 7, 6,
        ' 6, 6.
        bolsa.btCarregarHoras.PerformClick()
        Assert.Equal({"7", "7", "7", "6", "6", "6"}, bolsa.DGBolsa.Rows.Cast(Of WF.DataGridViewRow).Select(Function(r) CStr(r.Cells("dgtMedia").FormattedValue)))
        For i = 0 To bolsa.DGBolsa.Rows.Count - 1
            ' Every row gets 70 training hours, so saving gives one document per row, six in all.
            Edita(bolsa.DGBolsa, i, "dgtHForm", "70")
        Next
        bolsa.btnGuardar.PerformClick()
        Janela(Of J_EscolheMEFFParaGuardarSemContabilidade)().btnGuardar.PerformClick()
        Assert.Equal(6, (New DocumentoCollection).Load().Count)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub DocumentoIndividualComOMesEscolhidoAntesDaSubRubrica()
        Dim menu = AbreFormandos(False)
        menu.cmdAdicionar.PerformClick()
        Dim j = Janela(Of J_CriaDocumentoIndividual)()
        ' The month is chosen before the sub-rubric and then changed to October after the pupil is
        ' found. The panel must still save the value in that order.
        j.cmbMeses.SelectedValue = 9
        j.cmbSubRubrica.SelectedValue = 8
        j.txtProcesso.Text = "1001"
        Tecla(j.txtProcesso)
        j.cmbMeses.SelectedValue = 10
        Dim painel = j.PAControls.Controls.OfType(Of J_CriaDocumentoIndividualOutros)().Single()
        painel.txtTotalMaterialEstudo.Value = 25.5D
        painel.btnGuardar.PerformClick()
        Janela(Of J_EscolheMEFFParaGuardarSemContabilidade)().btnGuardar.PerformClick()
        Assert.Equal(25.5, (New DocumentoCollection).Load().Single().ValorDocumento)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub TransporteEmEspecieDaTurmaRepartidoPelosAlunosGuardaOValorDoDocumento()
        Dim menu = AbreFormandos(False)
        ' With transport in kind saved on the active project, sub-rubric 6 opens the in-kind panel
        ' instead of the grid used in TotaisDosDocumentosPorSubRubrica.
        SessionData.ProjectoActivo.TransporteEspecie = True
        SessionData.ProjectoActivo.Save()
        Dim painel = DirectCast(DocumentosDaTurma(menu, 6, Nothing, Nothing), J_CriaDocumentoTurmaTransportesEspecie)
        painel.txtValor.Text = "100"
        ' Enter on the value box shares the 100 among the pupils, and the check below sums the
        ' stored values back to 100.
        Tecla(painel.txtValor)
        painel.btnGuardar.PerformClick()
        Janela(Of J_EscolheMEFFParaGuardarSemContabilidade)().btnGuardar.PerformClick()
        ' The save must leave no message box open.
        Assert.Empty(Ambiente.Janelas(Of MyOwnMessageBox)())
        Assert.Equal(100.0, (New DocumentoCollection).Load().Sum(Function(d) d.ValorDocumento), 6)
        ' The form FSE10B prints the stored rate, a percentage.
        Dim pdf = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FSE10B.pdf")
        Using f = File.Create(pdf)
            ' The first document's report stream is copied to a file in the base directory, and
            ' pdftotext then gives its text.
            Call New FSE10().GetReportStream((New DocumentoCollection).Load().First().Pk_Documento).CopyTo(f)
        End Using
        Assert.Matches("TaxaImputacao: 100\s", Texto(pdf))
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub RefeicoesDaTurmaContadasPeloServicoSIGE3()
        Dim menu = AbreFormandos(False)
        Dim endereco = "http://127.0.0.1:8036/SIGE3WebService.asmx"
        ' The service's executable is searched for five folders above the tests' base directory.
        Dim servico = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "Inovar", "Sige3Service", "bin", "Debug", "net48", "Sige3Service.exe"))
        ' The service runs under mono on a local port. It gets the test's data folder, so it reads
        ' the same databases as the program.
        Dim sige = Process.Start(New ProcessStartInfo("mono", """" & servico & """ " & endereco & " """ & SqlServer.SqlServerFactory.DataFolder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True})
        Try
            ' ReadLine blocks until the service writes its first line, so no request goes out
            ' before that.
            sige.StandardOutput.ReadLine()
            Dim config = ProjectosFSE.Domain.Factorys.ConfiguracoesFactory.Get()
            config.EnderecoSIGE = endereco
            ProjectosFSE.Domain.Factorys.ConfiguracoesFactory.Save(config)
            ' The address is saved in the settings and then Refresh reads them again, so the meals
            ' window calls the local service.
            ApplicationHelper.Refresh()
            Dim painel = DirectCast(DocumentosDaTurma(menu, 5, Nothing, Nothing), J_CriaDocumentoTurmaAlimentacao)
            painel.btnRecalcular.PerformClick()
            ' Recalcular fills each pupil's meal count from the service, and the last two pupils
            ' get 0.
            Assert.Equal({15, 14, 15, 16, 0, 0}, painel.DG.Rows.Cast(Of WF.DataGridViewRow).Select(Function(r) CInt(r.Cells("dgtNRefeicao").Value)))
        Finally
            ' Finally stops the service even when an assertion fails.
            sige.Kill()
        End Try
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub FicheiroDoBancoDaTransferenciasAosAlunosESEPAValido()
        Dim menu = AbreFormandos(False)
        DocumentosDaTurma(menu, 8, "12,5", "dgtTotal")
        Dim downloads = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "downloads")
        ' The downloads folder is emptied, so the files read below are this test's.
        If Directory.Exists(downloads) Then Directory.Delete(downloads, True)
        menu.btBanco.PerformClick()
        Dim j = Janela(Of JFicheiroBanco)()
        j.cmbMes.SelectedValue = New Date(2026, 10, 1)
        ' October 2026 is chosen and Button1 loads that month's receipts.
        j.Button1.PerformClick()
        j.chkTodos.Checked = True
        Assert.Equal("75", j.txtTotal.Text)
        CliqueCelula(j.DGRecibos, 5, j.dgtUsar.Index)
        ' Clicking row 5's dgtUsar cell unticks that pupil: 75 - 12,5 = 62,5.
        Assert.Equal("62,5", j.txtTotal.Text)
        j.txtIban.Text = "PT50003300004531234567890"
        j.txtBicSwift.Text = "BCOMPTPL"
        j.txtReferenciaEscola.Text = "Escola Profissional do Minho"
        ' The first link writes Transferencias_.txt and the second writes SEPA.xml, both into
        ' downloads.
        Liga(j.lblFicheiroTxt)
        Liga(j.LinkLabel1)

        Dim txt = File.ReadAllLines(Path.Combine(downloads, "Transferencias_.txt"))
        ' There are five lines, one for each pupil still ticked.
        Assert.Equal(5, txt.Length)
        ' Each line holds the name padded to a fixed width, a tab, the pupil's IBAN, a tab, and
        ' the value with a comma.
        Assert.StartsWith("Ana Beatriz Costa          " & vbTab & "PT50003500000000000000097" & vbTab & "12,5", txt(0))
        Dim esquema As New XmlReaderSettings With {.ValidationType = ValidationType.Schema}
        esquema.Schemas.Add(Nothing, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SEPA_Util", "pain.001.001.03.xsd"))
        Dim sepa As New XmlDocument
        ' The reader validates against the pain.001.001.03 schema, so Load throws on any part that
        ' breaks it. Loading without an error is itself the check.
        Using r = XmlReader.Create(Path.Combine(downloads, "SEPA.xml"), esquema)
            sepa.Load(r)
        End Using
        Dim ns As New XmlNamespaceManager(sepa.NameTable)
        ns.AddNamespace("p", "urn:iso:std:iso:20022:tech:xsd:pain.001.001.03")
        ' CtrlSum is written with a dot and two decimals: the five transfers of 12,50 add up to
        ' 62.50.
        Assert.Equal("62.50", sepa.SelectSingleNode("//p:GrpHdr/p:CtrlSum", ns).InnerText)
        Assert.Equal(5, sepa.SelectNodes("//p:CdtTrfTxInf", ns).Count)
        ' The IBAN typed in the window is kept in the settings.
        Assert.Equal("PT50003300004531234567890", ProjectosFSE.Domain.Factorys.ConfiguracoesFactory.Get().IBAN)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub FicheiroDoBancoTodosNaoMarcaOAlunoSemBIC()
        Dim menu = AbreFormandos(False)
        DocumentosDaTurma(menu, 8, "12,5", "dgtTotal")
        Dim aluno As New InovarDal.DALIDENT.IdentAluno(6)
        aluno.Swift_Bic = ""
        aluno.Save()
        menu.btBanco.PerformClick()
        Dim j = Janela(Of JFicheiroBanco)()
        j.cmbMes.SelectedValue = New Date(2026, 10, 1)
        j.Button1.PerformClick()
        j.chkTodos.Checked = True
        Assert.Equal("62,5", j.txtTotal.Text)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub FSE21DaODocumentoMensalDaTurmaEmPDF()
        Dim menu = AbreFormandos(False)
        DocumentosDaTurma(menu, 8, "12,5", "dgtTotal")
        Dim pdf = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "downloads", "DespesasMensais_1(10) - 10.º TIG.pdf")
        ' The file name carries the class label. Deleting the file first means the text read below
        ' comes from this print.
        File.Delete(pdf)
        Acha(Of FSE21)(menu).btFSE18.PerformClick()
        Dim j = Janela(Of JOpsFSE21)()
        ' _RubricaTodas selects every sub-rubric for the month's document.
        j.cmbSubRubrica.SelectedValue = JOpsFSE21._RubricaTodas
        j.cmbTurma.SelectedIndex = 0
        j.cmbMes.SelectedValue = 10
        j.btImprimir.PerformClick()

        Dim mapa = Texto(pdf)
        Assert.Contains("Ano Letivo 2026/2027 - 1(10) - 10.º TIG", mapa)
        ' The pupil's row must show the identifier and 12,50, and the total is six times that
        ' amount, 75,00.
        Assert.Matches("Ana Beatriz Costa\s+245118723\s+12,50", mapa)
        Assert.Matches("Total\s+75,00", mapa)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub VencimentosDosFormadoresCalculadosDoProcessamentoGuardadosEApagadosPeloAdministrador()
        Dim tab = AbreFormadores()
        tab.CmdRecalcular.PerformClick()
        ' His one payroll record: (2010 + 11 % SS) x 14 + 6 x 21 meal days x 11, over 35 weekly hours x 48 weeks: 19,42 an hour, 2 hours.
        Dim jose = tab.DGListaImputacoes.Rows(0)
        Assert.Equal("José Carlos Barbosa", jose.Cells(0).Value)
        ' Columns 1, 3, 5, 6, 8, 11 and 12 are checked. (2010 + 221,10) x 14 + 126 x 11 = 32621,4;
        ' divided by 1680 that gives 19,42; x 2 = 38,84.
        Assert.Equal({2010, 221.1, 21, 126, 19.42, 2, 38.84}, {1, 3, 5, 6, 8, 11, 12}.Select(Function(c) Math.Round(CDbl(jose.Cells(c).Value), 2)))
        ' The total field sums the imputed values of every row and is shown with a comma.
        Assert.Equal("140,93", tab.txtTotalImp.Text)

        tab.txtPagamento.Text = "31-10-2026"
        tab.btnGuardar.PerformClick()
        ' Saving with a payment date goes through the MEFF window that replaces existing
        ' documents.
        Janela(Of J_EscolheMEFFParaGuardarComSubstituicao)().btnGuardar.PerformClick()
        ' There are four salary links, one for each trainer row.
        Assert.Equal(4, (New DocumentosVencimentosFormadorCollection).Load().Count)
        Assert.Equal(140.93, (New DocumentoCollection).Load().Sum(Function(d) d.ValorImputado), 6)

        ' Choosing October again reloads the tab before the administrator's delete window opens.
        Escolhe(tab, 10)
        tab.btDeleteDocs.PerformClick()
        Dim apaga = Janela(Of JApagaDocsAdmin)()
        ' Ticking column 3 of the first row marks only that document to be deleted.
        apaga.DGListaImputacoes.Rows(0).Cells(3).Value = True
        apaga.btApagar.PerformClick()
        ' Deleting one document leaves three rows and three documents in the project.
        Assert.Equal(3, tab.DGListaImputacoes.Rows.Count)
        Assert.Equal(3, (New DocumentoCollection).Where(Documento.Columns.Fk_Projecto, SessionData.ProjectoActivo.Pk_Projecto).Load().Count)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub LinhaDoFormadorEditadaEMesBloqueadoSaiDaEscolha()
        Dim tab = AbreFormadores()
        tab.DGListaImputacoes.CurrentCell = tab.DGListaImputacoes.Rows(0).Cells(0)
        ' Double-clicking the first row opens that trainer's document for editing.
        GetType(WF.DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tab.DGListaImputacoes, {New WF.DataGridViewCellEventArgs(0, 0)})
        Dim j = Janela(Of JDocFormador)()
        j.txtLectivas.Text = "4"
        j.btCalcular.PerformClick()
        j.btGuardar.PerformClick()
        ' With 4 teaching hours at 19,42 an hour, 4 x 19,42 = 77,68, and the row is updated in
        ' place.
        Assert.Equal({"4", "77,68"}, Celulas(tab.DGListaImputacoes, 0, 9, 12))
        ' Notices left open by the save are closed before the month is locked.
        FechaAvisos()

        tab.btnBloquearMeses.PerformClick()
        Dim meses = Janela(Of J_EscolheMesesParaBloquear)()
        ' Ticking row 9 and saving locks that month, so Outubro must leave the month choices.
        meses.DGMeses.Rows(9).Cells(1).Value = True
        meses.CmdGravar.PerformClick()
        Assert.DoesNotContain("Outubro", tab.cmbMes.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("Value"))))
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub DocumentoNovoDeFormadorEntraNumaLinhaNovaSemMudarASelecionada()
        Dim tab = AbreFormadores()
        Dim contratado = (New FormadorCollection).Where(Formador.Columns.Fk_Projecto, SessionData.ProjectoActivo.Pk_Projecto).Load().First()
        contratado.Fk_Vinculo = 2
        ' The project's first trainer gets Fk_Vinculo 2 and is saved before the new document is
        ' made.
        contratado.Save()
        Dim linhas = tab.DGListaImputacoes.Rows.Count
        tab.DGListaImputacoes.CurrentCell = tab.DGListaImputacoes.Rows(0).Cells(0)
        ' The selected row's name, monthly value and total are kept, to show that adding a
        ' document does not overwrite that row.
        Dim antes = Celulas(tab.DGListaImputacoes, 0, 0, 1, 12)
        tab.CmdAdicionarDocumento.PerformClick()
        Dim j = Janela(Of JDocFormador)()
        j.btProcuraFormador.PerformClick()
        Dim escolhe = Janela(Of J_EscolheFormador)()
        escolhe.DGFormandos.CurrentCell = escolhe.DGFormandos.Rows(0).Cells(1)
        ' Double-clicking column 1 of the chooser's first row puts that trainer in the document.
        GetType(WF.DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(escolhe.DGFormandos, {New WF.DataGridViewCellEventArgs(1, 0)})
        Dim nome = j.txtNomeFormador.Text
        j.txtVMensal.Text = "1000"
        j.txtTaxa.Text = "11"
        j.txtSubDia.Text = "6"
        j.txtNDiasUteis.Text = "21"
        j.txtHSemanais.Text = "35"
        j.txtLectivas.Text = "2"
        j.txtNLectivas.Text = "0"
        j.btCalcular.PerformClick()
        j.btGuardar.PerformClick()
        FechaAvisos()

        ' The new document adds a row at the end, and the row that was selected is unchanged.
        Assert.Equal(linhas + 1, tab.DGListaImputacoes.Rows.Count)
        Assert.Equal(antes, Celulas(tab.DGListaImputacoes, 0, 0, 1, 12))
        Dim nova = tab.DGListaImputacoes.Rows(linhas)
        Assert.Equal({nome, "1000"}, {CStr(nova.Cells(0).Value), CStr(nova.Cells(1).Value)})
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub DocumentoGeralComFornecedorECursoGuardadoEApagado()
        AbreFormandos(False)
        ' AbreFormandos logs in and prepares the data. General documents are on another tab of the
        ' same menu.
        Dim docs = Acha(Of MenuDocumentosGlobal)(Ambiente.Janelas(Of Inicial)().Single())
        docs.TabControl1.SelectedIndex = docs.tabGerais.TabIndex
        Dim menu = Acha(Of MenuDocGeralNew)(docs)
        menu.cmdAdicionar.PerformClick()
        Dim j = Janela(Of J_InserirDocumento)()
        j.btAddForn.PerformClick()
        Dim forn = Janela(Of J_InsereFornecedor)()
        forn.txtNome.Text = "Papelaria Central"
        forn.txtNIF.Text = "501234560"
        ' The supplier saved from the document window fills in the document's NIPC field.
        forn.CmdGravar.PerformClick()
        Assert.Equal("501234560", j.txtNIPCFornecedor.Text)
        ' The sub-rubric chosen is the first whose Rubrica is "4".
        j.cmbSubRubrica.SelectedValue = (New RubricaEstruturaCustosCollection).Load().First(Function(r) r.Rubrica = "4").Pk_RubricaEstruturaCustos
        j.txtNumeroDocumentoRDF.Text = "12"
        j.txtDataLancamento.Text = "15-10-2026"
        j.txtValorDocumento.Text = "200"
        j.txtPercentagemImputacao.Text = "50"
        Tecla(j.txtPercentagemImputacao)
        ' Pressing Enter on the percentage computes the imputed value: 50 % of 200 = 100.
        Assert.Equal("100", j.txtValorImputado.Text)
        j.btnCursos.PerformClick()
        Dim cursos = Janela(Of J_AdicionaCursosDocumentos)()
        Dim turma = cursos.ListaTurmas.GetItemRectangle(0)
        ' The class list's first item is clicked 5 points in from its left edge, at mid-height,
        ' through mouse messages.
        ClicaEm(cursos.ListaTurmas, turma.X + 5, turma.Y + turma.Height \ 2)
        cursos.CmdGravar.PerformClick()
        j.CmdGravar.PerformClick()

        ' Date, number, supplier, value and imputed value appear in the grid's display format.
        Assert.Equal({"15/10/2026", "12", "Papelaria Central", "200,00", "100,00"}, Celulas(menu.DG, 0, 0, 1, 2, 4, 5))
        ' The course chosen is stored as one course link for the document.
        Assert.Single((New DocumentoDaAccaoCollection).Load())
        menu.DG.CurrentCell = menu.DG.Rows(0).Cells(1)
        menu.cmdRemoverDocumento.PerformClick()
        Sim()
        Assert.Equal(0, menu.DG.Rows.Count)
        Assert.Empty((New DocumentoCollection).Where(Documento.Columns.Fk_Projecto, SessionData.ProjectoActivo.Pk_Projecto).Load())
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub DocumentosDaTurmaComContabilidadeLevamONumeroDoRDFNaDespesa()
        Dim menu = AbreFormandos(True)
        ' With the accounting on, the class document for sub-rubric 8 goes through the accounting
        ' prompts.
        Dim painel = DirectCast(DocumentosDaTurma(menu, 8, Nothing, Nothing), J_CriaDocumentoTurmaOutros)
        Edita(painel.DGMaterialEstudo, 0, "dgtTotal", "12,5")
        painel.btnGuardar.PerformClick()
        RegistaNaContabilidade()
        Dim doc = (New DocumentoCollection).Load().Single()
        ' The general number and the expense number both take 5.
        Assert.Equal({"5", "5"}, {doc.NumeroDocGeral, doc.NumeroDocDespesa})
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub MesBloqueadoForaDosMesesNaoBloqueadosDoProjecto()
        Dim tab = AbreFormadores()
        tab.btnBloquearMeses.PerformClick()
        Dim meses = Janela(Of J_EscolheMesesParaBloquear)()
        meses.DGMeses.Rows(9).Cells(1).Value = True
        meses.CmdGravar.PerformClick()
        Dim livres = New DocumentoImputacoesService().GetMesesNaoBloqueadosDoProjecto(SessionData.ProjectoActivo.Pk_Projecto).Select(Function(m) m.NomeMes)
        ' Locking the month ticked at row 9 removes Outubro from both services' free months, while
        ' Setembro stays.
        Assert.Contains("Setembro", livres)
        Assert.DoesNotContain("Outubro", livres)
        Assert.DoesNotContain("Outubro", New DocumentosFormadorEventualService().GetMesesNaoBloqueados(SessionData.ProjectoActivo.Pk_Projecto).Select(Function(m) m.NomeMes))
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub VencimentosGuardadosOutraVezDepoisDeApagadoUmDocumentoGeralMantemUmaLigacaoPorFormador()
        Dim tab = AbreFormadores()
        tab.CmdRecalcular.PerformClick()
        tab.txtPagamento.Text = "31-10-2026"
        tab.btnGuardar.PerformClick()
        Janela(Of J_EscolheMEFFParaGuardarComSubstituicao)().btnGuardar.PerformClick()
        ' One document is deleted through the service under the login admin before the month is
        ' saved again.
        Call New DocumentosServices().DeleteDocumento((New DocumentoCollection).Load().First().Pk_Documento, "admin")

        Escolhe(tab, 10)
        tab.CmdRecalcular.PerformClick()
        tab.txtPagamento.Text = "31-10-2026"
        tab.btnGuardar.PerformClick()
        Janela(Of J_EscolheMEFFParaGuardarComSubstituicao)().btnGuardar.PerformClick()
        ' After saving again there must still be four links, as after the first save, with no
        ' extra link for the document that was deleted.
        Assert.Equal(4, (New DocumentosVencimentosFormadorCollection).Load().Count)
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>Logs in, brings the professional project's class from the suite, sets the accounting and opens the trainees' documents.</summary>
    Private Shared Function AbreFormandos(contabilidade As Boolean) As MenuDocFormandoNew
        Ambiente.Entra("admin", "admin123!")
        WF.Application.RaiseIdle(EventArgs.Empty)
        Dim inicial = Ambiente.Janelas(Of Inicial)().Single()
        ' The EP button makes the professional project active. Its start year and the accounting
        ' flag drive the synchronisation that brings its class.
        Acha(Of MenuMedidas)(inicial).btnEP.PerformClick()
        Dim projecto = SessionData.ProjectoActivo
        Call New SincProfissionalService().FazSincronizacaoMenosViagensBaseDados(projecto.DataInicio.Year, projecto, contabilidade)
        Dim config = ProjectosFSE.Domain.Factorys.ConfiguracoesFactory.Get()
        config.UsaContabPessoal = contabilidade
        ' The settings are saved and then read again before Documentos opens, so the menu follows
        ' the chosen accounting.
        ProjectosFSE.Domain.Factorys.ConfiguracoesFactory.Save(config)
        ApplicationHelper.Refresh()
        Clica(Acha(Of BarraMenu)(inicial).LblDocumentos)
        Return Acha(Of MenuDocFormandoNew)(inicial)
    End Function

    Private Shared Function AbreFormadores() As TabDocFormadores
        AbreFormandos(False)
        Dim docs = Acha(Of MenuDocumentosGlobal)(Ambiente.Janelas(Of Inicial)().Single())
        docs.TabControl1.SelectedIndex = docs.tabFormadores.TabIndex
        Dim tab = Acha(Of TabDocFormadores)(docs)
        ' The tab is left on October 2026, the month the trainer tests work on.
        Escolhe(tab, 10)
        Return tab
    End Function

    Private Shared Sub Escolhe(tab As TabDocFormadores, mes As Integer)
        tab.cmbAno.SelectedValue = 2026
        tab.cmbMes.SelectedValue = mes
    End Sub

    ''' <summary>"A": the sub-rubric, the pupil 1001 by process number and October; returns the sub-rubric's panel.</summary>
    Private Shared Function NovoDocumentoIndividual(menu As MenuDocFormandoNew, subRubrica As Integer) As J_CriaDocumentoIndividualOutros
        ' The sub-rubric is chosen first, then the pupil is found by pressing Enter on the process
        ' box, and October comes last. The panel shown for that sub-rubric is returned.
        menu.cmdAdicionar.PerformClick()
        Dim j = Janela(Of J_CriaDocumentoIndividual)()
        j.cmbSubRubrica.SelectedValue = subRubrica
        j.txtProcesso.Text = "1001"
        Tecla(j.txtProcesso)
        j.cmbMeses.SelectedValue = 10
        Return j.PAControls.Controls.OfType(Of J_CriaDocumentoIndividualOutros)().Single()
    End Function

    ''' <summary>Saves an "Outros" document in the accounting.</summary>
    Private Shared Sub GuardaComContabilidade(menu As MenuDocFormandoNew, valor As Decimal)
        Dim painel = NovoDocumentoIndividual(menu, 8)
        painel.txtTotalMaterialEstudo.Value = valor
        painel.btnGuardar.PerformClick()
        ' Saving with the accounting on asks whether to register the document there, and
        ' RegistaNaContabilidade answers.
        RegistaNaContabilidade()
    End Sub

    ''' <summary>Answers yes to the accounting, then chooses the cost centre, folio and the first analytic account.</summary>
    Private Shared Sub RegistaNaContabilidade()
        Sim()
        Dim cc = Janela(Of JNewEscolheCentroDeCustos)()
        ' The first folio is chosen, and btCC opens the analytic plan.
        cc.cmbFolio.SelectedIndex = 0
        cc.btCC.PerformClick()
        Dim plano = Janela(Of JSelecaoPlanoAnalitico)()
        ' The cell clicks pick the first level-1 row and then the first account it lists.
        CliqueCelula(plano.DGNivel1, 0)
        CliqueCelula(plano.DGEscolherContas, 0)
        plano.BtEscolher.PerformClick()
        cc.btnGuardar.PerformClick()
    End Sub

    ''' <summary>"T": the sub-rubric, the month (October unless given) and the class; the amount, when given, in every row's column; then saved without accounting.</summary>
    Private Shared Function DocumentosDaTurma(menu As MenuDocFormandoNew, subRubrica As Integer, valor As String, coluna As String, Optional mes As Integer = 10) As WF.Control
        menu.btnDocTurmas.PerformClick()
        Dim j = Janela(Of J_CriaDocumentoTurma)()
        j.cmbRubrica.SelectedValue = subRubrica
        j.cmbMeses.SelectedValue = mes
        j.cmbTurma.SelectedIndex = 0
        ' The panel is the first control of PAControls, and which panel it is depends on the
        ' sub-rubric. With no value given, the caller fills it in.
        Dim painel = DirectCast(j.PAControls.Controls(0), WF.Control)
        If valor Is Nothing Then Return painel
        ' Every row of DGMaterialEstudo gets the value in the named column, then the document is
        ' saved, and the MEFF window is confirmed without accounting.
        Dim grelha = DirectCast(painel.Controls.Find("DGMaterialEstudo", True).Single(), WF.DataGridView)
        For i = 0 To grelha.Rows.Count - 1
            Edita(grelha, i, coluna, valor)
        Next
        DirectCast(painel.Controls.Find("btnGuardar", True).Single(), WF.Button).PerformClick()
        Janela(Of J_EscolheMEFFParaGuardarSemContabilidade)().btnGuardar.PerformClick()
        Return painel
    End Function

    ''' <summary>Types the value in the cell, as the user does.</summary>
    Private Shared Sub Edita(g As WF.DataGridView, linha As Integer, coluna As String, valor As String)
        g.CurrentCell = g.Rows(linha).Cells(coluna)
        ' BeginEdit with True selects the cell's text. Setting the editing control's text and then
        ' EndEdit commits it through the grid's own parsing, as typing would.
        g.BeginEdit(True)
        g.EditingControl.Text = valor
        g.EndEdit()
    End Sub

    Private Shared Function Encargo() As DataRow
        ' Expense 5 is read straight from the accounting database. Rows(0) fails if the expense is
        ' missing.
        Return MilaLia.Core.SQL.Q(BdItem.Contabilidade, "SELECT * FROM M_Encargo WHERE PK_Encargo = 5").Rows(0)
    End Function

    Private Shared Function Celulas(g As WF.DataGridView, linha As Integer, ParamArray colunas As Integer()) As String()
        ' FormattedValue gives the text the grid shows, so the decimals and separators are checked
        ' as displayed.
        Return colunas.Select(Function(c) CStr(g.Rows(linha).Cells(c).FormattedValue)).ToArray()
    End Function

    Private Shared Function Texto(pdf As String) As String
        ' With -layout and - as the output, pdftotext writes the page text to standard output and
        ' keeps the columns on one line.
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The output is read in full before WaitForExit, so a full pipe cannot stall the process.
        Dim t = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return t
    End Function

    Private Shared Function Janela(Of T As WF.Form)() As T
        ' Last takes the newest open window of the type, since the open forms are kept in the
        ' order they opened.
        Return Ambiente.Janelas(Of T)().Last()
    End Function


    Private Shared Sub Sim()
        Janela(Of MyYesOrNoMessageBox)().BtSim.PerformClick()
    End Sub

    Private Shared Sub FechaAvisos()
        ' Every message box still open is closed.
        For Each f In Ambiente.Janelas(Of MyOwnMessageBox)()
            f.Close()
        Next
    End Sub


    Private Shared Sub Liga(l As WF.LinkLabel)
        ' OnLinkClicked is protected, so reflection raises it with no link.
        GetType(WF.LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(l, {New WF.LinkLabelLinkClickedEventArgs(Nothing)})
    End Sub

    Private Shared Sub Tecla(c As WF.Control)
        ' Enter is sent through the protected OnKeyDown. The windows act on Enter to look up or
        ' compute.
        GetType(WF.Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New WF.KeyEventArgs(WF.Keys.Enter)})
    End Sub

    ''' <summary>Clicks the middle of a cell with the mouse.</summary>
    Private Shared Sub CliqueCelula(g As WF.DataGridView, linha As Integer, Optional coluna As Integer = 0)
        ' GetCellDisplayRectangle gives the cell's rectangle in grid coordinates, and its centre
        ' is clicked with mouse messages so the grid's own click handling runs.
        Dim r = g.GetCellDisplayRectangle(coluna, linha, False)
        ClicaEm(g, r.X + r.Width \ 2, r.Y + r.Height \ 2)
    End Sub

    ''' <summary>Hears the documents saved for the pupils.</summary>
    Private Class Ouvinte
        Implements MilaLia.Core.Bus.IHandle(Of Message.DocumentoAlunoSaved)
        Private ReadOnly _recebe As Action(Of Message.DocumentoAlunoSaved)
        Public Sub New(recebe As Action(Of Message.DocumentoAlunoSaved))
            _recebe = recebe
        End Sub
        Public ReadOnly Property Identity As String Implements MilaLia.Core.Bus.IHandle(Of Message.DocumentoAlunoSaved).Identity
            Get
                ' The identity is the current session's id, the same key that Ambiente.Entra
                ' clears, so messages sent in this session reach the listener.
                Return System.Web.HttpContext.Current.Session.SessionID
            End Get
        End Property
        Public Sub React(message As Message.DocumentoAlunoSaved) Implements MilaLia.Core.Bus.IHandle(Of Message.DocumentoAlunoSaved).React
            _recebe(message)
        End Sub
    End Class

End Class
