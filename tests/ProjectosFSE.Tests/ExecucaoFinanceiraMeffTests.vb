Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web
Imports Xunit
Imports WF = System.Windows.Forms

''' <summary>
''' The menus "Execução Financeira" and "MEFF", driven from the login on the sample data: the session project is the
''' first sample project (Ensino Profissional, 85% FSE), with its MEFF "1/year" and every heading approved at 1000.
''' </summary>
Public Class ExecucaoFinanceiraMeffTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test and disposes it afterwards, so every
    ''' test ends with the session's windows unsubscribed and closed, including a test that fails
    ''' partway.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Sai()
    End Sub

    ''' <summary>As the logout does, the windows left open stop answering the session's messages; then they close.</summary>
    Private Shared Sub Sai()
        ' The null-conditional chain passes Nothing when there is no current HTTP context or
        ' session, instead of throwing.
        MilaLia.Core.Bus.WeakReferenceBus.Instance().ClearFor(System.Web.HttpContext.Current?.Session?.SessionID)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub AprovadoEditadoNaGrelhaFicaGravadoEAExecucaoSomaOsDocumentosDoAno()
        ' Each test starts from a fresh login, so records made by earlier tests do not leak in
        ' through open screens.
        Dim ini = Entra()
        Dim p = SessionData.ProjectoActivo
        ' Both documents go to heading 8 of the same MEFF; the screen must show their sum, 250 +
        ' 100.5 = 350.5.
        Documento(p, 8, PrimeiroMEFF(p), 250)
        Documento(p, 8, PrimeiroMEFF(p), 100.5)
        ' Clicking the label opens the screen, and the summary control is taken from inside it.
        Dim r = Menu(Of MenuExecucaoFinanceira)(ini, "LblExecucaoFinanceira").ResumoMontantesRubrica
        Dim grelha = r.DGMontantesPorRubrica
        ' Row index 7 is the eighth heading, which the next line checks by its label before any
        ' value is trusted.
        Dim linha = grelha.Rows(7)
        Assert.StartsWith("1.8 - Outros encargos", CStr(linha.Cells(1).Value))
        ' The spending column is named after the project's first year; with both documents in that
        ' year, it and the total equal 350.5.
        Assert.Equal(350.5, CDbl(linha.Cells(CStr(p.DataInicio.Year)).Value))
        Assert.Equal(350.5, CDbl(linha.Cells("Total").Value))
        ' Labels use a comma as the decimal separator and always show two decimal places.
        Assert.Equal("350,50", r.lblResultadoTotal.Text)

        ' Setting the current cell first makes the grid treat the value below as an edit of that
        ' cell, which is what raises the validation.
        grelha.CurrentCell = linha.Cells(2)
        linha.Cells(2).Value = 12.345
        Assert.Equal("O valor que intruduziu só pode ter duas casas décimais.", Aviso())
        Assert.StartsWith("1.8 - Outros encargos", CStr(linha.Cells(1).Value))
        ' A rejected value is not kept: the cell falls back to 0 and the heading text is
        ' untouched.
        Assert.Equal(0.0, CDbl(linha.Cells(2).Value))
        linha.Cells(2).Value = 1500.25
        ' The approved total becomes 22500,25, which fits 21 other headings at 1000 plus 1500.25
        ' in this one.
        Assert.Equal("22500,25", r.lblAprovadoTotal.Text)
        r.CmdGravar.PerformClick()

        ' The row's key in column 0 reloads the record from the data layer, proving that Gravar
        ' wrote it rather than only showing it.
        Assert.Equal(1500.25, New ProjectosFSE.DAL.ResumoMontantesRubrica(CInt(grelha.Rows(7).Cells(0).Value)).Aprovado)
        Assert.Equal(1500.25, CDbl(grelha.Rows(7).Cells(2).Value))
    End Sub

    <Fact>
    Public Sub AprovadoApagadoNaGrelhaEAvisadoEFicaZero()
        Dim ini = Entra()
        Dim r = Menu(Of MenuExecucaoFinanceira)(ini, "LblExecucaoFinanceira").ResumoMontantesRubrica
        Dim linha = r.DGMontantesPorRubrica.Rows(7)
        r.DGMontantesPorRubrica.CurrentCell = linha.Cells(2)
        ' DBNull stands for a cell cleared by the user; the warning ends with a line break, unlike
        ' the decimal-places warning.
        linha.Cells(2).Value = DBNull.Value
        Assert.Equal("O valor que intruduziu tem que ser numérico." & vbNewLine, Aviso())
        Assert.Equal(0.0, CDbl(linha.Cells(2).Value))
    End Sub

    <Fact>
    Public Sub MontanteRecebidoEntraEditaSeEApaga()
        Dim ini = Entra()
        Dim m = Menu(Of MenuExecucaoFinanceira)(ini, "LblExecucaoFinanceira").MenuMontantes1.MontantesRecebidos1
        m.CmdAdicionarRegisto.PerformClick()
        ' The value is typed with a comma decimal and shown back as 400,50.
        Preenche(Dialogo(Of J_InserirMontanteRecebido)(), "15/03/2026", "1.ª tranche", "400,5")
        Assert.Equal("400,50", m.txttotal.Text)

        ' Double-clicking row 0 opens the same dialog, filled with the stored record.
        DuploClique(m.DGMontantesRecebidos, 0)
        Dim f = Dialogo(Of J_InserirMontanteRecebido)()
        Assert.Equal("1.ª tranche", f.txtDescricao.Text)
        Preenche(f, "15/03/2026", "1.ª tranche", "500")
        Assert.Equal("500,00", m.txttotal.Text)
        ' One record after the edit shows that saving the dialog replaced the entry rather than
        ' adding a second.
        Assert.Equal(1, New ExecucaoFinanceiraService().GetAllMontantesRecebidos(SessionData.ProjectoActivo.Pk_Projecto).Count)

        m.CmdRemoverRegisto.PerformClick()
        ' The removal only happens after the confirmation box is answered with Sim.
        Dialogo(Of MyYesOrNoMessageBox)().BtSim.PerformClick()
        Assert.Equal(0, m.DGMontantesRecebidos.Rows.Count)
        Assert.Equal(0, New ExecucaoFinanceiraService().GetAllMontantesRecebidos(SessionData.ProjectoActivo.Pk_Projecto).Count)
    End Sub

    <Fact>
    Public Sub ValorMEFFEntraAbreParaEditarEApaga()
        Dim ini = Entra()
        Dim m = Menu(Of MenuExecucaoFinanceira)(ini, "LblExecucaoFinanceira").MenuMontantes1.MontantesMEFF1
        m.CmdAdicionarRegisto.PerformClick()
        Preenche(Dialogo(Of J_InserirValorMEFF)(), "30/06/2026", "MEFF 1", "1000")
        ' The total shows the FSE share of the value: 1000 × 85% = 850.
        Assert.Equal("850,00", m.txttotal.Text)

        DuploClique(m.dgtValorMEFF, 0)
        Dim f = Dialogo(Of J_InserirValorMEFF)()
        Assert.Equal("MEFF 1", f.txtDescricao.Text)
        Preenche(f, "30/06/2026", "MEFF 1", "2000")
        Assert.Equal("1700,00", m.txttotal.Text)
        ' The stored value stays the full 2000, while the screen shows 2000 × 85% = 1700.
        Assert.Equal(2000, New ExecucaoFinanceiraService().GetAllMontantesRecebidosMEFF(SessionData.ProjectoActivo.Pk_Projecto).Single().Valor)

        m.CmdRemoverRegisto.PerformClick()
        Dialogo(Of MyYesOrNoMessageBox)().BtSim.PerformClick()
        Assert.Equal(0, New ExecucaoFinanceiraService().GetAllMontantesRecebidosMEFF(SessionData.ProjectoActivo.Pk_Projecto).Count)
    End Sub

    <Fact>
    Public Sub AReceberEAParteFSEDoAprovadoMenosORecebido()
        Dim ini = Entra()
        Dim montantes = Menu(Of MenuExecucaoFinanceira)(ini, "LblExecucaoFinanceira").MenuMontantes1
        montantes.MontantesMEFF1.CmdAdicionarRegisto.PerformClick()
        Preenche(Dialogo(Of J_InserirValorMEFF)(), "30/06/2026", "MEFF 1", "1000")
        montantes.MontantesRecebidos1.CmdAdicionarRegisto.PerformClick()
        Preenche(Dialogo(Of J_InserirMontanteRecebido)(), "15/03/2026", "", "400,5")
        ' The amount to receive is the FSE share of the MEFF value minus what was received: 850 −
        ' 400.5 = 449.5.
        Assert.Equal("449,50", montantes.txtReceber.Text)

        montantes.MontantesRecebidos1.CmdAdicionarRegisto.PerformClick()
        Preenche(Dialogo(Of J_InserirMontanteRecebido)(), "15/04/2026", "", "500")
        ' A second receipt makes it negative: 850 − (400.5 + 500) = −50.5.
        Assert.Equal("-50,50", montantes.txtReceber.Text)
    End Sub

    <Fact>
    Public Sub MapaFSE15TemAGrelhaDaExecucaoFinanceira()
        Dim ini = Entra()
        Dim p = SessionData.ProjectoActivo
        Documento(p, 8, PrimeiroMEFF(p), 350.5)
        Dim ecra = Menu(Of MenuExecucaoFinanceira)(ini, "LblExecucaoFinanceira")
        ' The map button lives in an FSE015 control nested in the screen; its PDF is found through
        ' the download notice.
        Todos(Of FSE015)(ecra).Single().btFSE03.PerformClick()
        Dim texto = TextoDoPdf(Descarregado())
        ' The heading's approved amount, its spending in each of the four years and its total.
        Assert.Matches("1\.8 - Outros encargos \(Ano: " & p.DataInicio.Year & "\) +1000 +350,5 +0 +0 +0 +350,5", texto)
        ' The template's module name appears in the PDF text.
        Assert.Contains("NomeMod: FSE15", texto)
    End Sub

    <Fact>
    Public Sub MEFFSeguinteEntraMarcaSeSubmetidoEApagaSe()
        Dim ini = Entra()
        Dim p = SessionData.ProjectoActivo
        Dim lista = Menu(Of MenuMeff)(ini, "LblMEFF").ListaMontantesMeff
        NovoMEFF(lista)
        Dim ano = p.DataInicio.Year
        ' MEFF columns are headed "number/year", and the new one is numbered after the existing
        ' one.
        Assert.Equal({"1/" & ano, "2/" & ano}, ColunasMEFF(lista))

        lista.btEditar.PerformClick()
        Dim bloqueio = Dialogo(Of J_MEFFBloqueio)()
        ' Only the second row's submitted box is ticked, so the stored flags come back as False,
        ' True.
        bloqueio.DG.Rows(1).Cells(bloqueio.ckb.Index).Value = True
        bloqueio.CmdGravar.PerformClick()
        Assert.Equal({False, True}, New DocumentosServices().GetMEFFsDoProjecto(p.Pk_Projecto).Select(Function(m) m.Submetido).ToArray())

        lista.btnApagar.PerformClick()
        ' Deleting removes the newest MEFF, the "2/year" one, and leaves the first.
        Assert.Equal({"1/" & ano}, ColunasMEFF(lista))
        Assert.Equal(1, New DocumentosServices().GetMEFFsDoProjecto(p.Pk_Projecto).Count)
    End Sub

    <Fact>
    Public Sub ApagarMEFFRecusaOUnicoEOQueTemDocumentos()
        Dim ini = Entra()
        Dim p = SessionData.ProjectoActivo
        Dim lista = Menu(Of MenuMeff)(ini, "LblMEFF").ListaMontantesMeff
        ' With the project's single MEFF still in place, the delete is refused.
        lista.btnApagar.PerformClick()
        Assert.Equal("Cada projecto tem que ter pelo menos um MEFF!", Aviso())

        NovoMEFF(lista)
        ' The document is attached to the MEFF the service returns as the last, here the one just
        ' added, so the delete below is refused for its documents.
        Documento(p, 8, New MEFFService().GetMEFFUltimoMEFFDoProjecto(p.Pk_Projecto).Pk_MEFF, 10)
        lista.btnApagar.PerformClick()
        Assert.Equal("Não pode apagar MEFFs com documentos associados!", Aviso())
        Assert.Equal(2, New DocumentosServices().GetMEFFsDoProjecto(p.Pk_Projecto).Count)
    End Sub

    <Fact>
    Public Sub TotaisDoMEFFSomamOsDocumentosEDividemSeEmFSEEPartePropria()
        Dim ini = Entra()
        Dim p = SessionData.ProjectoActivo
        Documento(p, 8, PrimeiroMEFF(p), 250)
        ' Two documents under heading 1 must add up: 100 + 50 = 150.
        Documento(p, 1, PrimeiroMEFF(p), 100)
        Documento(p, 1, PrimeiroMEFF(p), 50)
        Dim lista = Menu(Of MenuMeff)(ini, "LblMEFF").ListaMontantesMeff
        NovoMEFF(lista)

        ' Maps each heading label to "first MEFF|second MEFF". ToDictionary throws if two rows
        ' share a label.
        Dim linhas = lista.DGMontantesMeff.Rows.Cast(Of WF.DataGridViewRow)().ToDictionary(Function(r) CStr(r.Cells(0).Value), Function(r) CStr(r.Cells(1).Value) & "|" & CStr(r.Cells(2).Value))
        Assert.Equal("150|0", linhas("1.1 - Bolsas para material de estudo"))
        Assert.Equal("250|0", linhas("1.8 - Outros encargos"))
        Assert.Equal("0|0", linhas("9 - Custos Operacionais de Funcionamento"))
        Assert.Equal("400|0", linhas("Total"))
        ' The totals stay at zero until a MEFF is chosen in the combo box.
        Assert.Equal("0,00", lista.txtTotalDesp.Text)

        lista.cmbMEFF.SelectedIndex = 0
        Assert.Equal("400,00", lista.txtTotalDesp.Text)
        ' Of the 400 spent, 85% (340) is the FSE part and the remaining 60 is the project's own
        ' share.
        Assert.Equal("340,00", lista.txtPercentagem.Text)
        Assert.Equal("60,00", lista.txtDifPercent.Text)
    End Sub

    ''' <summary>The MEFF screen stays as it was left; a general document saved meanwhile reaches its totals.</summary>
    <Fact>
    Public Sub TotaisDoMEFFContamODocumentoGravadoNosDocumentosGerais()
        Dim ini = Entra()
        Dim lista = Menu(Of MenuMeff)(ini, "LblMEFF").ListaMontantesMeff
        Assert.Equal("0,00", lista.txtTotalDesp.Text)

        DocumentoGeral(ini)

        ' Reopening the menu refreshes the same screen instance held in lista, which now counts
        ' the 200 document: 170 FSE and 30 own share.
        Menu(Of MenuMeff)(ini, "LblMEFF")
        Assert.Equal("200,00", lista.txtTotalDesp.Text)
        Assert.Equal("170,00", lista.txtPercentagem.Text)
        Assert.Equal("30,00", lista.txtDifPercent.Text)
    End Sub

    ''' <summary>A project within one calendar year, its approved amount edited while a document is saved elsewhere.</summary>
    <Fact>
    Public Sub ProjectoDeUmAnoMostraAExecucaoFinanceiraEGuardaOAprovadoEditadoAteAoGravar()
        Dim ini = Entra()
        ' The click happens before the execution menu is opened, so the screen below is built
        ' after it.
        Todos(Of MenuMedidas)(ini).Single().btRVC.PerformClick()
        Dim r = Menu(Of MenuExecucaoFinanceira)(ini, "LblExecucaoFinanceira").ResumoMontantesRubrica
        Dim linha = r.DGMontantesPorRubrica.Rows(7)
        r.DGMontantesPorRubrica.CurrentCell = linha.Cells(2)
        linha.Cells(2).Value = 1500.25
        DocumentoGeral(ini)
        Menu(Of MenuExecucaoFinanceira)(ini, "LblExecucaoFinanceira")
        ' The new document shows in the result, and the unsaved edit of 1500.25 survives the
        ' refresh.
        Assert.Equal("200,00", r.lblResultadoTotal.Text)
        Assert.Equal(1500.25, CDbl(r.DGMontantesPorRubrica.Rows(7).Cells(2).Value))
        r.CmdGravar.PerformClick()
        Assert.Equal(1500.25, New ProjectosFSE.DAL.ResumoMontantesRubrica(CInt(r.DGMontantesPorRubrica.Rows(7).Cells(0).Value)).Aprovado)
    End Sub

    <Fact>
    Public Sub ComunicacaoPOPHSobeDesceEApagaSe()
        Dim ini = Entra()
        ' A temporary text file acts as the document to upload; its contents are checked after
        ' download.
        Dim ficheiro = Path.Combine(Path.GetTempPath(), "comunicacao-poph.txt")
        File.WriteAllText(ficheiro, "Pedido de reembolso n.º 1")
        Dim lista = Menu(Of MenuMeff)(ini, "LblMEFF").ListaMontantesMeff
        lista.CmdAdicionarDocumento.PerformClick()
        Dim f = Dialogo(Of J_DocumentoProjecto)()
        f.txtDescricao.Text = "Pedido de reembolso"
        ' The dialog's Button1 opens the upload window, which EscolheFicheiro answers while it is
        ' open.
        EscolheFicheiro(ficheiro, AddressOf f.Button1.PerformClick)
        f.CmdGravar.PerformClick()
        Assert.Equal("Pedido de reembolso", CStr(lista.DGDocumentos.Rows(0).Cells(0).Value))

        lista.DGDocumentos.CurrentCell = lista.DGDocumentos.Rows(0).Cells(1)
        ' DataGridView has no public way to raise CellClick, so the protected OnCellClick is
        ' invoked by reflection; column 1 is the download cell.
        GetType(WF.DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista.DGDocumentos, {New WF.DataGridViewCellEventArgs(1, 0)})
        Dim copia = Descarregado()
        ' The downloaded copy keeps the uploaded file's name and contents.
        Assert.Equal("comunicacao-poph.txt", Path.GetFileName(copia))
        Assert.Equal("Pedido de reembolso n.º 1", File.ReadAllText(copia))

        lista.CmdRemoverDocumento.PerformClick()
        Assert.Equal(0, lista.DGDocumentos.Rows.Count)
        ' The removal reaches the service, not only the grid.
        Assert.Equal(0, New MEFFService().GetDocumentosProjectosFSE(SessionData.ProjectoActivo.Pk_Projecto).Count)
    End Sub

    <Fact>
    Public Sub MapaFSE16TemADespesaDeCadaMEFF()
        Dim ini = Entra()
        Dim p = SessionData.ProjectoActivo
        Documento(p, 8, PrimeiroMEFF(p), 250.75)
        Dim ecra = Menu(Of MenuMeff)(ini, "LblMEFF")
        Todos(Of FSE016)(ecra).Single().btFSE16.PerformClick()
        Dim texto = TextoDoPdf(Descarregado())
        ' One column a MEFF, headed by its name.
        Assert.Contains("Ano1: 1/" & p.DataInicio.Year, texto)
        ' The heading's row holds 250,75 under the first MEFF, followed by a 0 column.
        Assert.Matches("1\.8 - Outros encargos +250,75 +0 ", texto)
    End Sub

    <Fact>
    Public Sub UtilizadorInovarNaoRecebeOsMapasFSE15NemFSE16()
        Dim ini = Entra()
        Dim sessao = UserSession.GetFromSession()
        ' The changed session object is written back, so the screens read the new user type.
        sessao.TipoUtilizadorProgramaInovar = True
        sessao.SetToSession()
        Todos(Of FSE015)(Menu(Of MenuExecucaoFinanceira)(ini, "LblExecucaoFinanceira")).Single().btFSE03.PerformClick()
        Todos(Of FSE016)(Menu(Of MenuMeff)(ini, "LblMEFF")).Single().btFSE16.PerformClick()
        ' No download notice is open after both clicks, so neither map was produced.
        Assert.DoesNotContain(WF.Application.OpenForms.Cast(Of WF.Form)(), Function(j) j.Text = "Ficheiro")
    End Sub

    ''' <summary>
    ''' Fills and saves the received-amount dialog; the dialog's date field takes a dd/mm/yyyy
    ''' string.
    ''' </summary>
    Private Shared Sub Preenche(f As J_InserirMontanteRecebido, data As String, descricao As String, valor As String)
        f.txtData.Text = data
        f.txtDescricao.Text = descricao
        f.txtValor.Text = valor
        f.CmdGravar.PerformClick()
    End Sub

    ''' <summary>
    ''' Same steps for the MEFF-value dialog, a separate type with fields of the same names.
    ''' </summary>
    Private Shared Sub Preenche(f As J_InserirValorMEFF, data As String, descricao As String, valor As String)
        f.txtData.Text = data
        f.txtDescricao.Text = descricao
        f.txtValor.Text = valor
        f.CmdGravar.PerformClick()
    End Sub

#Region "Ajudas"

    Private Shared Function Entra() As Inicial
        ' Any windows left by an earlier login are closed first, so Single below finds only this
        ' login's main window.
        Sai()
        Ambiente.Entra("admin", "admin123!")
        ' The host opens the main window once the login event is over, when the program is next idle.
        WF.Application.RaiseIdle(EventArgs.Empty)
        ' Single fails the test if the login did not open exactly one main window.
        Return Ambiente.Janelas(Of Inicial)().Single()
    End Function

    Private Shared Function Menu(Of T As WF.Control)(ini As Inicial, etiqueta As String) As T
        ' The menu label is found by control name; Single fails if none or several match.
        Clica(Todos(Of WF.Label)(ini).Single(Function(l) l.Name = etiqueta))
        Return Todos(Of T)(ini).Single()
    End Function

    Private Shared Function Dialogo(Of T As WF.Form)() As T
        ' Single makes the test fail if the expected dialog is not open, or is open twice.
        Return Ambiente.Janelas(Of T)().Single()
    End Function

    ''' <summary>
    ''' Walks the control tree depth-first: each matching child comes before its own descendants.
    ''' The parent itself is never included.
    ''' </summary>
    Private Shared Function Todos(Of T As WF.Control)(pai As WF.Control) As List(Of T)
        Dim l As New List(Of T)
        For Each c As WF.Control In pai.Controls
            If TypeOf c Is T Then l.Add(DirectCast(c, T))
            l.AddRange(Todos(Of T)(c))
        Next
        Return l
    End Function


    Private Shared Sub DuploClique(grelha As WF.DataGridView, linha As Integer, Optional coluna As Integer = 0)
        grelha.CurrentCell = grelha.Rows(linha).Cells(coluna)
        ' The protected OnCellDoubleClick is invoked by reflection. Its event arguments take the
        ' column first, then the row.
        GetType(WF.DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grelha, {New WF.DataGridViewCellEventArgs(coluna, linha)})
    End Sub

    Private Shared Sub NovoMEFF(lista As ListaMontantesMeff)
        lista.CmdAdicionarMeff.PerformClick()
        Dim novo = Dialogo(Of J_InsereMEFF)()
        ' The new MEFF takes the first year the combo offers.
        novo.cmbAno.SelectedIndex = 0
        novo.CmdGravar.PerformClick()
    End Sub

    Private Shared Function ColunasMEFF(lista As ListaMontantesMeff) As String()
        ' MEFF columns are told apart by the "MEFF_" prefix of their names; their header texts are
        ' returned in column order.
        Return lista.DGMontantesMeff.Columns.Cast(Of WF.DataGridViewColumn)().Where(Function(c) c.Name.StartsWith("MEFF_")).Select(Function(c) c.HeaderText).ToArray()
    End Function

    ''' <summary>The text of the warning shown, with the warning closed.</summary>
    Private Shared Function Aviso() As String
        Dim janela = Dialogo(Of MyOwnMessageBox)()
        ' The label still holds its text after the box is closed, so it is read afterwards.
        janela.BtFechar.PerformClick()
        Return janela.LblMessageText.Text
    End Function

    ''' <summary>The file the download notice names, with the notice closed.</summary>
    Private Shared Function Descarregado() As String
        Dim janela = WF.Application.OpenForms.Cast(Of WF.Form)().Single(Function(j) j.Text = "Ficheiro")
        ' The notice's single label ends with the file path after its last line feed.
        Dim caminho = Todos(Of WF.Label)(janela).Single().Text.Split(ControlChars.Lf).Last()
        janela.Close()
        Return caminho
    End Function

    Private Shared Function TextoDoPdf(caminho As String) As String
        ' pdftotext must be on the path. "-layout" keeps columns on one line, which the table
        ' regexes depend on, and "-" sends the text to standard output.
        Dim pdftotext = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & caminho & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Output is read to the end before waiting for exit, so a full pipe cannot block the child
        ' process.
        Dim texto = pdftotext.StandardOutput.ReadToEnd()
        pdftotext.WaitForExit()
        Return texto
    End Function

    ''' <summary>Picks the file in the upload dialog the action opens, as the user does: its path typed, then Open.</summary>
    Private Shared Sub EscolheFicheiro(caminho As String, abre As Action)
        ' The upload window blocks inside abre, so a timer polls every 200 ms from within that
        ' window's message loop.
        Dim relogio As New WF.Timer With {.Interval = 200}
        AddHandler relogio.Tick, Sub()
                                     For Each janela As WF.Form In WF.Application.OpenForms
                                         Dim abrir = Todos(Of WF.Button)(janela).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
                                         If abrir Is Nothing Then Continue For
                                         ' Stopping before acting keeps a later tick from typing
                                         ' into the window again.
                                         relogio.Stop()
                                         ' The editable combo box is the file-name field; the path
                                         ' is typed into it before Open is clicked.
                                         Todos(Of WF.ComboBox)(janela).First(Function(c) c.DropDownStyle = WF.ComboBoxStyle.DropDown).Text = caminho
                                         abrir.PerformClick()
                                         Exit For
                                     Next
                                 End Sub
        relogio.Start()
        abre()
        relogio.Dispose()
    End Sub

    ''' <summary>A general document of 200 in "Outros encargos", entered in the documents area.</summary>
    Private Shared Sub DocumentoGeral(ini As Inicial)
        Dim docs = Menu(Of MenuDocumentosGlobal)(ini, "LblDocumentos")
        docs.TabControl1.SelectedIndex = docs.tabGerais.TabIndex
        Todos(Of MenuDocGeralNew)(docs).Single().cmdAdicionar.PerformClick()
        Dim j = Dialogo(Of J_InserirDocumento)()
        ' A new supplier is added through the document dialog's own button before the other fields
        ' are filled.
        j.btAddForn.PerformClick()
        Dim forn = Dialogo(Of J_InsereFornecedor)()
        forn.txtNome.Text = "Papelaria Central"
        forn.txtNIF.Text = "501234560"
        forn.CmdGravar.PerformClick()
        ' Sub-heading 8 is the same heading the Documento helper uses with 8, shown as "1.8 -
        ' Outros encargos".
        j.cmbSubRubrica.SelectedValue = 8
        j.txtNumeroDocumentoRDF.Text = "12"
        j.txtDataLancamento.Text = "15-10-2026"
        j.txtValorDocumento.Text = "200"
        j.txtPercentagemImputacao.Text = "100"
        ' At 100% imputation, the imputed value equals the document value of 200.
        j.txtValorImputado.Text = "200"
        j.CmdGravar.PerformClick()
    End Sub

    Private Shared Function PrimeiroMEFF(p As Projecto) As Integer
        ' This returns the MEFF the service gives as the project's last; on the sample data the
        ' project has only one, so it is also the first.
        Return New MEFFService().GetMEFFUltimoMEFFDoProjecto(p.Pk_Projecto).Pk_MEFF
    End Function

    ''' <summary>An expense document of a heading in a MEFF, as the trainee document screen saves it.</summary>
    Private Shared Sub Documento(p As Projecto, rubrica As Integer, meff As Integer, valor As Double)
        ' This saves straight through the service, with no screen, so only the heading, project,
        ' MEFF and value vary between calls.
        Call New DocumentosFormandoServices().SaveDocumentoFormandoOutros(0, 0, 1, rubrica, p.Pk_Projecto, meff, "", "", valor, "", Nothing, Nothing)
    End Sub

#End Region

End Class
