Imports Xunit
Imports MilaLia.Core.Extensions
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web
Imports DAL = ProjectosFSE.DAL
Imports WF = System.Windows.Forms

''' <summary>
''' Projects, their courses and the synchronisation from the school-management suite, through the
''' screens of the Projetos and Ações areas as the logged-in administrator reaches them.
''' </summary>
Public Class ProjectosSincronizacaoTests
    Implements IDisposable

    ''' <summary>Closes the test's windows, dialogs first: a window a dialog disables does not close.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is reversed so the newest forms, the dialogs, close first. ToList copies the
        ' list because Close removes forms from the collection during the loop.
        For Each f In WF.Application.OpenForms.Cast(Of WF.Form)().Reverse().ToList()
            f.Close()
        Next
    End Sub

    ''' <summary>
    ''' An annual project is created, edited and deleted. Its first save creates one MEFF and twelve
    ''' imputation months, and then the cost structure opens. Deleting the project also removes its
    ''' MEFF.
    ''' </summary>
    <Fact>
    Public Sub CriaEditaEApagaUmProjecto()
        Dim lista = AbreProjetos("btnEP").ListaProjectos1
        lista.CmdAdicionarProjecto.PerformClick()
        Dim tipo = Ambiente.Janelas(Of JTipoProjeto)().Single()
        tipo.rbtAnual.Checked = True
        tipo.btEscolher.PerformClick()
        Dim j = Ambiente.Janelas(Of J_InserirProjecto)().Single()
        j.txtNumeroProjecto.Text = "TESTE-1"
        j.txtDataInicio.Text = "01-09-2030"
        j.txtDataFim.Text = "31-08-2031"
        ' The start and end dates span twelve months, and twelve MesesImputacao rows are expected
        ' below even though txtNMeses holds 14.
        j.txtNMeses.Text = "14"
        j.txtNumMin.Text = "50"
        j.CmdGravar.PerformClick()
        Dim p = (New ProjectoCollection).Where(Projecto.Columns.Numero, "TESTE-1").Load().Single()
        ' The MEFF designation is "1/" followed by the start year.
        Assert.Equal("1/2030", (New MEFFCollection).Where(MEFF.Columns.Fk_Projecto, p.Pk_Projecto).Load().Single().Designacao)
        Assert.Equal(12, (New MesesImputacaoCollection).Where(MesesImputacao.Columns.Fk_Projecto, p.Pk_Projecto).Load().Count)
        ' Saving the project opens J_EstruturaCustos, and saving that creates the heading amounts
        ' checked next.
        Ambiente.Janelas(Of J_EstruturaCustos)().Single().btnGuardar.PerformClick()
        Assert.NotEmpty((New ResumoMontantesRubricaCollection).Where(DAL.ResumoMontantesRubrica.Columns.Fk_Projecto, p.Pk_Projecto).Load())

        ' LinhaDo finds the row through the project number in its Tag, because the list also holds
        ' other projects.
        DuploClique(lista.DGListaProjectos, LinhaDo(lista.DGListaProjectos, "TESTE-1"))
        j = Ambiente.Janelas(Of J_InserirProjecto)().Single()
        j.txtTaxaImputacao.Text = "75"
        j.CmdGravar.PerformClick()
        ' The text "75" is stored as the double 75.0.
        Assert.Equal(75.0, New Projecto(p.Pk_Projecto).TaxaImputacao)

        ' Removal acts on the current row, so the new project's row is made current first.
        lista.DGListaProjectos.CurrentCell = lista.DGListaProjectos.Rows(LinhaDo(lista.DGListaProjectos, "TESTE-1")).Cells(1)
        lista.CmdRemoverProjecto.PerformClick()
        Ambiente.Janelas(Of MyYesOrNoMessageBox)().Single().BtSim.PerformClick()
        Assert.Empty((New ProjectoCollection).Where(Projecto.Columns.Numero, "TESTE-1").Load())
        Assert.Empty((New MEFFCollection).Where(MEFF.Columns.Fk_Projecto, p.Pk_Projecto).Load())
    End Sub

    ''' <summary>A triennial project: its first save gives the MEFF and months, then the cost structure of each of its years.</summary>
    <Fact>
    Public Sub CriaUmProjectoTrienalComOsCustosDeCadaAno()
        ' The triennial type opens JProjectoPT2020 instead. The saved project is flagged PT2020,
        ' and bracket A is filled with 163 without being typed.
        Dim lista = AbreProjetos("btnEP").ListaProjectos1
        lista.CmdAdicionarProjecto.PerformClick()
        Dim tipo = Ambiente.Janelas(Of JTipoProjeto)().Single()
        tipo.rbtTrienal.Checked = True
        tipo.btEscolher.PerformClick()
        Dim j = Ambiente.Janelas(Of JProjectoPT2020)().Single()
        j.txtNumeroProjecto.Text = "TRI-1"
        j.txtDataInicio.Text = "01-09-2030"
        j.txtDataFim.Text = "31-08-2033"
        j.txtNMeses.Text = "14"
        j.txtNumMin.Text = "50"
        j.CmdGravar.PerformClick()
        Dim p = (New ProjectoCollection).Where(Projecto.Columns.Numero, "TRI-1").Load().Single()
        Assert.True(p.ProjetoPT2020)
        Assert.Equal(163.0, p.TaxaEscalaoA)
        Assert.Equal("1/2030", (New MEFFCollection).Where(MEFF.Columns.Fk_Projecto, p.Pk_Projecto).Load().Single().Designacao)
        Assert.Equal(12, (New MesesImputacaoCollection).Where(MesesImputacao.Columns.Fk_Projecto, p.Pk_Projecto).Load().Count)
        Dim custos = Ambiente.Janelas(Of J_EstruturaCustos)().Single()
        ' The cost structure offers one year per calendar year the dates touch, four here. Index 3
        ' is the last year, and every saved row must belong to it.
        Assert.Equal(4, custos.cmbAno.Items.Count)
        custos.cmbAno.SelectedIndex = 3
        custos.btnGuardar.PerformClick()
        Dim anos = (New ResumoMontantesRubricaCollection).Where(DAL.ResumoMontantesRubrica.Columns.Fk_Projecto, p.Pk_Projecto).Load()
        Assert.True(anos.Count > 0 AndAlso anos.All(Function(r) r.Ano = 2033))
        ' After the cost structure is saved the project window is gone, and the new project sits
        ' in the list with its Tag set.
        Assert.Empty(Ambiente.Janelas(Of JProjectoPT2020)())
        Assert.Equal(p.Pk_Projecto, DirectCast(lista.DGListaProjectos.Rows(LinhaDo(lista.DGListaProjectos, "TRI-1")).Tag, Projecto).Pk_Projecto)
    End Sub

    ''' <summary>The bracket amounts of the session's project: its trainees' ASE brackets, priced, saved and shown again.</summary>
    <Fact>
    Public Sub OsValoresDosEscaloesGravamSeEVoltamAoEcra()
        Dim lista = AbreProjetos("btnEP").ListaProjectos1
        ' Synchronising first gives the session's project trainees with ASE brackets, so the
        ' bracket grid has rows to price.
        Sincroniza(lista)
        ' The success box is closed so later Single() lookups find only the new windows.
        FechaAvisos()
        DuploClique(lista.DGListaProjectos, 0)
        Dim j = Ambiente.Janelas(Of JProjectoPT2020)().Single()
        j.btValorEsc.PerformClick()
        Dim v = Ambiente.Janelas(Of J_ValorEscaloes)().Single()
        ' Brackets 0, 1 and 2 are expected. They are sorted first because the grid's own order is
        ' not part of the check.
        Assert.Equal({"0", "1", "2"}, v.DGEscaloes.Rows.Cast(Of WF.DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).OrderBy(Function(x) x))
        For Each r As WF.DataGridViewRow In v.DGEscaloes.Rows
            ' Each amount is the bracket digit followed by "0,5", so bracket 1 gets "10,5". Both
            ' sides of the later check go through CDbl, so they compare in the same culture.
            r.Cells(1).Value = CStr(r.Cells(0).Value) & "0,5"
        Next
        v.CmdGravar.PerformClick()
        j.btValorEsc.PerformClick()
        v = Ambiente.Janelas(Of J_ValorEscaloes)().Single()
        Assert.All(v.DGEscaloes.Rows.Cast(Of WF.DataGridViewRow), Sub(r) Assert.Equal(CDbl(CStr(r.Cells(0).Value) & "0,5"), CDbl(r.Cells(1).Value)))
        ' Saved again, the amounts are updated in place.
        Dim escalao = CStr(v.DGEscaloes.Rows(0).Cells(0).Value)
        ' One amount is changed and saved again. The table must still have three rows, with the
        ' edited bracket now worth 7.
        v.DGEscaloes.Rows(0).Cells(1).Value = "7"
        v.CmdGravar.PerformClick()
        ' Tag is an Object; assigning it to a Projecto relies on implicit conversion.
        Dim p As Projecto = lista.DGListaProjectos.Rows(0).Tag
        Dim tabela = (New TabelaEscalaoPrecoCollection).Where(TabelaEscalaoPreco.Columns.FK_Projecto, p.Pk_Projecto).Load()
        Assert.Equal(3, tabela.Count)
        Assert.Equal(7.0, tabela.Single(Function(t) t.Escalao = escalao).Valor)
    End Sub

    ''' <summary>With the accounting module on, a heading's economic classification is picked from that year's budget classifications.</summary>
    <Fact>
    Public Sub AClassificacaoEconomicaEscolheSeDaContabilidade()
        ' With accounting on, double-clicking column 4 of the first heading opens a chooser with
        ' four budget classifications. The chosen one shows in the grid and is saved with the cost
        ' structure.
        Dim lista = AbreProjetos("btnEP").ListaProjectos1
        Dim config = Domain.Factorys.ConfiguracoesFactory.Get()
        config.UsaContabPessoal = True
        Domain.Factorys.ConfiguracoesFactory.Save(config)
        ApplicationHelper.Refresh()
        DuploClique(lista.DGListaProjectos, 0)
        Ambiente.Janelas(Of JProjectoPT2020)().Single().CmdEstruturaCustos.PerformClick()
        Dim custos = Ambiente.Janelas(Of J_EstruturaCustos)().Single()
        Dim g = custos.DGEstruturaCustos
        ' This overload makes row 0, column 4 current and then raises the double click on that
        ' same cell.
        DuploClique(g, 0, 4)
        Dim escolhe = Ambiente.Janelas(Of J_EscolheClassifEconomica)().Single()
        Assert.True(escolhe.cmbClassificacaoEconomica.Visible)
        Assert.Equal(4, escolhe.cmbClassificacaoEconomica.Items.Count)
        escolhe.cmbClassificacaoEconomica.SelectedIndex = 1
        escolhe.btnGuardar.PerformClick()
        Assert.Equal("02.02.10B", CStr(g.Rows(0).Cells(4).Value))
        ' The row's Tag is a RubricaView whose Pk_RubricaNoProjecto is the key of the saved
        ' ResumoMontantesRubrica.
        Dim rv As Dto.RubricaView = g.Rows(0).Tag
        custos.btnGuardar.PerformClick()
        Assert.Equal("02.02.10B", New DAL.ResumoMontantesRubrica(rv.Pk_RubricaNoProjecto).ClassificacaoEconomica)
    End Sub

    ''' <summary>
    ''' A project with a document is refused with a message and stays. Once the document is gone,
    ''' the service's delete also removes the project's actions and their trainee links.
    ''' </summary>
    <Fact>
    Public Sub UmProjectoComDocumentosNaoSeApagaEOsOutrosLevamAsSuasAccoes()
        Dim lista = AbreProjetos("btnEP").ListaProjectos1
        Dim p As Projecto = lista.DGListaProjectos.Rows(0).Tag
        Dim doc As New Documento With {.Fk_Projecto = p.Pk_Projecto}
        doc.Save()
        ' Nothing is selected, so removal acts on the current row, row 0, whose Tag is p.
        lista.CmdRemoverProjecto.PerformClick()
        Assert.Equal("Não pode apagar um projecto com documentos!", Ambiente.Janelas(Of MyOwnMessageBox)().Single().LblMessageText.Text)
        Assert.Single((New ProjectoCollection).Where(Projecto.Columns.Pk_Projecto, p.Pk_Projecto).Load())

        Documento.Delete(doc.Pk_Documento)
        Dim a As New Accao With {.Fk_Projecto = p.Pk_Projecto, .Designacao = "A apagar"}
        a.Save()
        ' A trainee link with Fk_Formando 1 is added so the cascade over links can be checked.
        Call New FormandoEmAccao With {.Fk_Accao = a.Pk_Accao, .Fk_Formando = 1}.Save()
        ' The service is called directly, which skips the confirmation box.
        Call New ProjectosServices().DeleteProjecto(p.Pk_Projecto)
        Assert.Empty((New AccaoCollection).Where(Accao.Columns.Pk_Accao, a.Pk_Accao).Load())
        Assert.Empty((New FormandoEmAccaoCollection).Where(FormandoEmAccao.Columns.Fk_Accao, a.Pk_Accao).Load())
    End Sub

    <Fact>
    Public Sub AdicionaEditaEApagaUmCurso()
        ' The btnFM measure shows a course list that offers insertion.
        Dim menu = AbreProjetos("btnFM")
        Dim cursos = menu.ListaCursos1
        Assert.True(cursos.CmdInserirCurso.Visible)
        cursos.CmdInserirCurso.PerformClick()
        Dim j = Ambiente.Janelas(Of J_InserirCurso)().Single()
        j.txtNumeroCurso.Text = "7"
        j.txtNumeroAccao.Text = "1"
        j.txtDesignacao.Text = "Curso de teste"
        j.txtNumeroAlunos.Text = "12"
        j.txtHoras.Text = "300"
        j.CmdGravar.PerformClick()
        ' Cell 2 is the designation, cell 4 the number of students and cell 5 the hours.
        Dim r = cursos.DGListaCursos.Rows.Cast(Of WF.DataGridViewRow).Single(Function(x) CStr(x.Cells(2).Value) = "Curso de teste")
        Assert.Equal("12", CStr(r.Cells(4).Value))
        Assert.Equal("300", CStr(r.Cells(5).Value))
        Dim a As Accao = r.Tag

        DuploClique(cursos.DGListaCursos, r.Index)
        j = Ambiente.Janelas(Of J_InserirCurso)().Single()
        j.txtHoras.Text = "320"
        j.CmdGravar.PerformClick()
        ' The edited hours are stored in HorasEmCandidatura.
        Assert.Equal(320.0, CDbl(New Accao(a.Pk_Accao).HorasEmCandidatura))

        ' A trainer link is added so the course deletion must remove trainer links too.
        Call New FormadorEmAccao With {.Fk_Accao = a.Pk_Accao, .Fk_Formador = 1}.Save()
        ' The row is found again by designation because the grid was refreshed after the edit,
        ' which can change its index.
        cursos.DGListaCursos.CurrentCell = cursos.DGListaCursos.Rows(cursos.DGListaCursos.Rows.Cast(Of WF.DataGridViewRow).Single(Function(x) CStr(x.Cells(2).Value) = "Curso de teste").Index).Cells(2)
        cursos.CmdRemoverCurso.PerformClick()
        Ambiente.Janelas(Of MyYesOrNoMessageBox)().Single().BtSim.PerformClick()
        Assert.Empty((New AccaoCollection).Where(Accao.Columns.Pk_Accao, a.Pk_Accao).Load())
        Assert.Empty((New FormadorEmAccaoCollection).Where(FormadorEmAccao.Columns.Fk_Accao, a.Pk_Accao).Load())
    End Sub

    ''' <summary>Each measure takes its own branch of the service: EP, CEF, Vocacional, EFA-E, EFA-P; each creates its class with trainers and trainees.</summary>
    <Theory>
    <InlineData("btnEP")>
    <InlineData("btnCEF")>
    <InlineData("btnVoc")>
    <InlineData("btnEFA_E")>
    <InlineData("btnEFA_P")>
    Public Sub SincronizaUmProjectoDeCadaMedida(botao As String)
        ' Each measure's sync must create one action with trainers and trainees, and the action's
        ' done volume must be the trainees' total hours. The sync date must be today, and the
        ' course list must show one row.
        Dim menu = AbreProjetos(botao)
        Dim p = Sincroniza(menu.ListaProjectos1)
        Dim a = (New AccaoCollection).Where(Accao.Columns.Fk_Projecto, p.Pk_Projecto).Load().Single()
        Assert.NotEmpty((New FormadorEmAccaoCollection).Where(FormadorEmAccao.Columns.Fk_Accao, a.Pk_Accao).Load())
        Dim formandos = (New FormandoEmAccaoCollection).Where(FormandoEmAccao.Columns.Fk_Accao, a.Pk_Accao).Load()
        Assert.NotEmpty(formandos)
        ' The done volume is the sum of the trainees' hours.
        Assert.Equal(formandos.Sum(Function(f) f.TotalHoras), CDbl(a.VolumeRealizado), 0)
        ' The stored sync date is compared as text with today's date in the current culture's
        ' format.
        Assert.Equal(Now.Date.ToString, New DataSincronizacao(DataSincronizacao.Columns.Fk_Projecto, p.Pk_Projecto).Data)
        Assert.Equal(1, menu.ListaCursos1.DGListaCursos.Rows.Count)
    End Sub

    ''' <summary>The sample EP class up to the school year's end: its subject figures from the suite, the trainers' and trainees' hours.</summary>
    <Fact>
    Public Sub AsHorasSincronizadasDoProfissionalChegamAsDisciplinasFormadoresEFormandos()
        ' The end date is the end of August that closes the current school year. In October of
        ' year Y that is August of Y + 1; in March of Y it is August of Y.
        Dim p = Sincroniza(AbreProjetos("btnEP").ListaProjectos1, New Date(If(Now.Month >= 9, Now.Year, Now.Year - 1) + 1, 8, 31))
        Dim a = (New AccaoCollection).Where(Accao.Columns.Fk_Projecto, p.Pk_Projecto).Load().Single()
        Dim discs = (New DisciplinaDaAccaoCollection).Where(DisciplinaDaAccao.Columns.Fk_Accao, a.Pk_Accao).Load()
        ' Curricular offer 1 is type "1" with 320 normal approved hours. Offer 4 is type "2" with
        ' 480 split approved hours.
        Dim d1 = discs.Single(Function(d) d.Fk_OfertaCurricular = 1)
        Assert.Equal("1", d1.TP)
        Assert.Equal(320.0, CDbl(d1.NormalAprovado))
        Dim d4 = discs.Single(Function(d) d.Fk_OfertaCurricular = 4)
        Assert.Equal("2", d4.TP)
        Assert.Equal(480.0, CDbl(d4.DesdobradoAprovado))
        Dim formadores = (New FormadorEmAccaoCollection).Where(FormadorEmAccao.Columns.Fk_Accao, a.Pk_Accao).Load()
        Assert.True(formadores.All(Function(f) f.TotalSala > 0))
        ' The school leaves placement (FCT) hours out by default: 935 less its 35.
        Dim formandos = (New FormandoEmAccaoCollection).Where(FormandoEmAccao.Columns.Fk_Accao, a.Pk_Accao).Load()
        ' Six trainees are expected. Student 1 has 520 classroom hours in the second semester and
        ' 900 in total.
        Assert.Equal(6, formandos.Count)
        Dim f1 = formandos.Single(Function(f) New Formando(f.Fk_Formando).Fk_Aluno = 1)
        Assert.Equal(520.0, f1.HorasSala2Semestre)
        Assert.Equal(900.0, f1.TotalHoras)
        Assert.Equal(formandos.Sum(Function(f) f.TotalHoras), CDbl(a.VolumeRealizado))
    End Sub

    ''' <summary>
    ''' A teacher without a NIF stops the sync: the error is listed, no action is created, and the
    ''' print button writes a PDF into downloads.
    ''' </summary>
    <Fact>
    Public Sub ProfessoresSemNifSaoListadosEImpressosSemSincronizar()
        Dim lista = AbreProjetos("btnEP").ListaProjectos1
        ' The first teacher in the suite's identity data has its NIF emptied and saved there.
        Dim prof = New InovarDal.DALIDENT.ProfessorCollection().Load().First()
        prof.NumeroContribuinte = ""
        prof.Save()
        lista.btnSincronisacao.PerformClick()
        Ambiente.Janelas(Of JPedidoDeDatas)().Single().CmdGravar.PerformClick()
        Dim erros = Ambiente.Janelas(Of JErrosProgressBar)().Single()
        Assert.Contains("O professor '" & prof.Nome & "' não tem NIF preenchido.", erros.txtErros.Text)
        Dim p As Projecto = lista.DGListaProjectos.CurrentRow.Tag
        Assert.Empty((New AccaoCollection).Where(Accao.Columns.Fk_Projecto, p.Pk_Projecto).Load())
        Dim pasta = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "downloads")
        ' Files are counted before printing, so the check needs a new file even if older PDFs were
        ' already there.
        Dim antes = If(IO.Directory.Exists(pasta), IO.Directory.GetFiles(pasta).Length, 0)
        erros.btImprimir.PerformClick()
        Assert.True(IO.Directory.GetFiles(pasta, "*.pdf").Length > 0 AndAlso IO.Directory.GetFiles(pasta).Length > antes)
    End Sub

    ''' <summary>
    ''' Resync is run from the Ações area. The sync date is deleted first, so the date found
    ''' afterwards must come from the resync itself.
    ''' </summary>
    <Fact>
    Public Sub ResincronizaAsTurmasDasAccoes()
        Dim inicial = Entra()
        Dim menu = Acha(Of MenuProjectos)(inicial)
        DirectCast(DirectCast(menu.MenuMedidas1, WF.Control).Controls.Find("btnEFA_E", True).Single(), WF.Button).PerformClick()
        Dim p = Sincroniza(menu.ListaProjectos1)
        DataSincronizacao.Delete(DataSincronizacao.Columns.Fk_Projecto, p.Pk_Projecto)
        FechaAvisos()
        ' GetControlFromPanel with the Accoes item switches the main panel to the actions area.
        inicial.GetControlFromPanel(BarraMenu.MenuItem.Accoes)
        Dim accoes = Acha(Of MenuAccoesNew)(inicial)
        Assert.True(accoes.btnSincro.Visible)
        accoes.btnSincro.PerformClick()
        Ambiente.Janelas(Of JPedidoDeDatas)().Single().CmdGravar.PerformClick()
        ' The wait ends once the label shows today in ddmmyyyyhhmmss format, or after 120 seconds.
        ' In the second case the assertion after it decides the result.
        Espera(Function() accoes.lblData.Text = Now.Date.To_ddmmyyyyhhmmss)
        Assert.Equal(Now.Date.ToString, New DataSincronizacao(DataSincronizacao.Columns.Fk_Projecto, p.Pk_Projecto).Data)
    End Sub

    ''' <summary>A second project of the same measure and year gets its own action; the first keeps its own action and trainer.</summary>
    <Theory>
    <InlineData("btnVoc")>
    <InlineData("btnEFA_E")>
    <InlineData("btnEFA_P")>
    Public Sub UmSegundoProjectoDaMedidaTemASuaPropriaAccao(botao As String)
        ' A second project, P-2, gets the first one's measure and dates. After its sync the first
        ' action still belongs to the first project, P-2 has its own action with trainees, and the
        ' first trainer still belongs to the first project.
        Dim menu = AbreProjetos(botao)
        Dim p = Sincroniza(menu.ListaProjectos1)
        FechaAvisos()
        Dim a = (New AccaoCollection).Where(Accao.Columns.Fk_Projecto, p.Pk_Projecto).Load().Single()
        Dim p2 As New Projecto With {.Numero = "P-2", .Fk_Medida = p.Fk_Medida, .DataInicio = p.DataInicio, .DataFim = p.DataFim}
        p2.Save()
        ' P-2 was saved directly to the database, so the measure button is clicked again to reload
        ' the list with it.
        DirectCast(DirectCast(menu.MenuMedidas1, WF.Control).Controls.Find(botao, True).Single(), WF.Button).PerformClick()
        Dim lista = menu.ListaProjectos1
        lista.DGListaProjectos.CurrentCell = lista.DGListaProjectos.Rows(LinhaDo(lista.DGListaProjectos, "P-2")).Cells(1)
        Sincroniza(lista)
        Assert.Equal(p.Pk_Projecto, New Accao(a.Pk_Accao).Fk_Projecto)
        Assert.NotEmpty((New FormandoEmAccaoCollection).Where(FormandoEmAccao.Columns.Fk_Accao, (New AccaoCollection).Where(Accao.Columns.Fk_Projecto, p2.Pk_Projecto).Load().Single().Pk_Accao).Load())
        Assert.Equal(p.Pk_Projecto, New Formador((New FormadorEmAccaoCollection).Where(FormadorEmAccao.Columns.Fk_Accao, a.Pk_Accao).Load().First().Fk_Formador).Fk_Projecto)
    End Sub

    ''' <summary>A trainer of the measure's class also linked to a second class of its course where he gives no lessons: the resync skips that link.</summary>
    <Theory>
    <InlineData("btnCEF", 1)>
    <InlineData("btnVoc", 2)>
    Public Sub ResincronizaComUmFormadorNumaTurmaOndeNaoDaAulas(botao As String, turma As Integer)
        Dim lista = AbreProjetos(botao).ListaProjectos1
        ' This builds one SQL batch. The first statement copies the chosen class as Pk_Turma 9,
        ' named 'Z'. Then, for each of three tables, it copies that class's rows with 9 as the
        ' class, and the statements are joined with ";".
        MilaLia.Core.SQL.X("Database=EnsinoBasico", "INSERT INTO M_Turma (Pk_Turma, AnoLectivo, Designacao, Fk_Ano) SELECT 9, AnoLectivo, 'Z', Fk_Ano FROM M_Turma WHERE Pk_Turma = " & turma & ";" &
            String.Join(";", {"M_OfertaCurricular (Fk_Turma, Fk_MatrizCurricular, Fk_Disciplina) SELECT 9, Fk_MatrizCurricular, Fk_Disciplina FROM M_OfertaCurricular",
                              "M_Matricula (Fk_Turma, Fk_Aluno, Fk_SituacaoDaMatricula) SELECT 9, Fk_Aluno, Fk_SituacaoDaMatricula FROM M_Matricula",
                              "ConfigTurmaPeriodo (Fk_Turma, PeriodoClassico, Inicio, Fim) SELECT 9, PeriodoClassico, Inicio, Fim FROM ConfigTurmaPeriodo"}.Select(Function(t) "INSERT INTO " & t & " WHERE Fk_Turma = " & turma)))
        Dim p = Sincroniza(lista)
        FechaAvisos()
        Dim accoes = (New AccaoCollection).Where(Accao.Columns.Fk_Projecto, p.Pk_Projecto).Load()
        Dim fa = (New FormadorEmAccaoCollection).Where(FormadorEmAccao.Columns.Fk_Accao, accoes.Single(Function(a) a.Fk_Turma = turma).Pk_Accao).Load().First()
        ' The trainer of the original class is also linked to class 9's action, where he gives no
        ' lessons.
        Call New FormadorEmAccao With {.Fk_Accao = accoes.Single(Function(a) a.Fk_Turma = 9).Pk_Accao, .Fk_Formador = fa.Fk_Formador}.Save()
        ' There is no assertion after this call, because Sincroniza itself fails unless the
        ' success message appears.
        Sincroniza(lista)
    End Sub

    ''' <summary>No subject of the EP class is general formation: the sync ends, and the action's hours are its subjects' own.</summary>
    <Fact>
    Public Sub SincronizaOProfissionalSemDisciplinasDeFormacaoGeral()
        Dim lista = AbreProjetos("btnEP").ListaProjectos1
        ' General formation is switched off for every characterisation row, and the action then
        ' totals 439 hours.
        MilaLia.Core.SQL.X("Database=Profissional", "UPDATE FSE_AccoesCaracterizacao SET LE_FormacaoGeral = 0")
        Dim p = Sincroniza(lista)
        Assert.Equal(439.0, CDbl((New AccaoCollection).Where(Accao.Columns.Fk_Projecto, p.Pk_Projecto).Load().Single().HorasRealizado))
    End Sub

    ''' <summary>With the accounting on, a teacher whose staff record has no address still gets that record's postal code.</summary>
    <Fact>
    Public Sub SincronizaComContabilidadeUmProfessorSemMorada()
        Dim lista = AbreProjetos("btnEP").ListaProjectos1
        Dim config = Domain.Factorys.ConfiguracoesFactory.Get()
        config.UsaContabPessoal = True
        Domain.Factorys.ConfiguracoesFactory.Save(config)
        ApplicationHelper.Refresh()
        ' Staff record 1 loses its address, but the synced trainer must still carry that record's
        ' postal code.
        MilaLia.Core.SQL.X("Database=Pessoal", "UPDATE Pessoal SET Morada = NULL WHERE Pk_Pessoal = 1")
        Dim p = Sincroniza(lista)
        Dim f = (New FormadorCollection).Where(Formador.Columns.NIF, "201234569").Where(Formador.Columns.Fk_Projecto, p.Pk_Projecto).Load().Single()
        Assert.Equal("4700 - 320 Braga", f.CodigoPostal)
    End Sub

    ''' <summary>An EFA project of one calendar year, or of four, gets its subjects' hours: the school class's 24 three-hour lessons.</summary>
    <Theory>
    <InlineData(0)>
    <InlineData(3)>
    Public Sub AsHorasDasDisciplinasEFAChegamAAccaoDeUmOuDeQuatroAnos(anosAntes As Integer)
        ' The start date moves back 0 or 3 years, and either way the action's hours must be 24 × 3
        ' = 72.
        Dim lista = AbreProjetos("btnEFA_E").ListaProjectos1
        Dim p As Projecto = lista.DGListaProjectos.CurrentRow.Tag
        p.DataInicio = p.DataInicio.AddYears(-anosAntes)
        p.Save()
        Sincroniza(lista)
        Assert.Equal(72.0, CDbl((New AccaoCollection).Where(Accao.Columns.Fk_Projecto, p.Pk_Projecto).Load().Single().HorasRealizado))
    End Sub

    ''' <summary>
    ''' An optional Date left as Nothing is Date.MinValue, so only a date that is passed replaces
    ''' the picker's default. The helper returns the project of the current row, the one that was
    ''' synchronised.
    ''' </summary>
    Private Shared Function Sincroniza(lista As ListaProjectos, Optional ate As Date = Nothing) As Projecto
        Assert.True(lista.btnSincronisacao.Visible)
        lista.btnSincronisacao.PerformClick()
        Dim datas = Ambiente.Janelas(Of JPedidoDeDatas)().Single()
        If ate <> Nothing Then datas.dtp.Value = ate
        datas.CmdGravar.PerformClick()
        ' The sync finishes through a timer, so the helper pumps messages until a message box
        ' appears, then requires it to be the success text.
        Espera(Function() Ambiente.Janelas(Of MyOwnMessageBox)().Any())
        Assert.Equal("Os dados foram sincronizados com sucesso!", Ambiente.Janelas(Of MyOwnMessageBox)().Single().LblMessageText.Text)
        Return DirectCast(lista.DGListaProjectos.CurrentRow.Tag, Projecto)
    End Function

    ''' <summary>
    ''' Every open message box is closed, so later Single() lookups are not confused by old ones.
    ''' </summary>
    Private Shared Sub FechaAvisos()
        For Each f In Ambiente.Janelas(Of MyOwnMessageBox)()
            f.Close()
        Next
    End Sub

    ''' <summary>Lets the host's timers run (the synchronisation ends through one) until done.</summary>
    Private Shared Sub Espera(feito As Func(Of Boolean))
        ' The wait is capped at 120 seconds. DoEvents processes pending messages, including timer
        ' ticks, and a 50 ms sleep sits between checks.
        Dim fim = Now.AddSeconds(120)
        Do Until feito() OrElse Now > fim
            WF.Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    Private Shared Function Entra() As Inicial
        ' The windows of an earlier test leave the bus; with no session current, all of them.
        MilaLia.Core.Bus.WeakReferenceBus.Instance.ClearFor(System.Web.HttpContext.Current?.Session?.SessionID)
        Ambiente.FechaJanelas()
        Ambiente.Entra("admin", "admin123!")
        WF.Application.RaiseIdle(EventArgs.Empty)
        ' Last() takes the newest initial window, in case an earlier one is still listed.
        Return Ambiente.Janelas(Of Inicial)().Last()
    End Function

    Private Shared Function AbreProjetos(medida As String) As MenuProjectos
        Dim menu = Acha(Of MenuProjectos)(Entra())
        Dim botao = DirectCast(DirectCast(menu.MenuMedidas1, WF.Control).Controls.Find(medida, True).Single(), WF.Button)
        ' The user scrolls the Medidas box down to the measure's button: it then lies inside the box.
        Dim onde = Function() menu.MenuMedidas1.RectangleToClient(botao.RectangleToScreen(botao.ClientRectangle))
        ' The box is scrolled to the button's Y position in the box's coordinates. The assertion,
        ' labelled with the measure name, then requires the button to lie inside the visible area
        ' before it is clicked.
        menu.MenuMedidas1.AutoScrollPosition = New Drawing.Point(0, onde().Y)
        Assert.True(menu.MenuMedidas1.ClientRectangle.Contains(onde()), medida)
        botao.PerformClick()
        Return menu
    End Function

    Private Shared Function LinhaDo(g As WF.DataGridView, numero As String) As Integer
        ' Every row's Tag must be a Projecto, and First() throws if no row has that number.
        Return g.Rows.Cast(Of WF.DataGridViewRow).First(Function(r) DirectCast(r.Tag, Projecto).Numero = numero).Index
    End Function

    Private Shared Sub DuploClique(g As WF.DataGridView, linha As Integer, Optional coluna As Integer = 1)
        ' The cell is made current before the event is raised, so handlers that read CurrentRow
        ' see the double-clicked row. The default column is 1.
        g.CurrentCell = g.Rows(linha).Cells(coluna)
        GetType(WF.DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New WF.DataGridViewCellEventArgs(coluna, linha)})
    End Sub


End Class
