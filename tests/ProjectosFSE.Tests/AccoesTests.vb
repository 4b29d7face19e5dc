Imports System.IO
Imports System.Reflection
Imports ClosedXML.Excel
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web
Imports Xunit
Imports SWF = System.Windows.Forms

''' <summary>
''' The "Ações" area driven through its screens: the class's subjects, trainees and trainers with
''' their hours in the layouts the project's calendar years choose, and the SIIFSE exports of its
''' print bar.
''' </summary>
Public Class AccoesTests
    Implements IDisposable

    ''' <summary>
    ''' Closes every open form, newest first. OpenForms is copied to a list before the loop because
    ''' closing a form removes it from that collection, and iterating it directly would fail.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each janela In SWF.Application.OpenForms.Cast(Of SWF.Form).Reverse.ToList
            janela.Close()
        Next
    End Sub

    <Fact>
    Public Sub CaracterizacaoAcrescentaDisciplinaEditaAsHorasAprovadasEApaga()
        ' Abre logs in and opens the chosen measure. Each test then builds its own data on that
        ' measure's active project.
        Dim ini = Abre("btnFM")
        ' NovaTurma reads back the project's actions with Single, so this must be the only action
        ' in the project.
        Dim ac = NovaTurma(ini, "7")
        Dim tc = Acha(Of TabCaracterizacao)(Accoes(ini))

        ' Adds a subject through the dialog that opens for a subject of its own rather than one of
        ' the school's modules.
        tc.CmdInserirDadosAccao.PerformClick()
        Dim jd = Ambiente.Janelas(Of J_InsereDisciplinaNaoOficial).Single
        jd.txtNomeExtenso.Text = "Matemática"
        jd.CmdGravar.PerformClick()
        ' Double-clicking the new first row opens the dialog for that subject's approved hours.
        DuploClique(tc.DGAccao)
        Dim ja = Ambiente.Janelas(Of J_InsereAprovado).Single
        ja.txtNormal.Text = "40"
        ja.txtDesdobrado.Text = "10"
        ' With type 2, the assertion below expects the 40 normal hours under the P label while the
        ' T label stays at 0,00.
        ja.cmbTP.SelectedValue = 2
        ja.CmdGravar.PerformClick()

        Dim d = New AccoesServices().GetAllDisciplina(ac.Pk_Accao).Single
        Assert.Equal({"Matemática", "2", "40", "10"}, {d.NomeExtenso, d.TP, CStr(d.NormalAprovado), CStr(d.DesdobradoAprovado)})
        ' The labels show two decimals with a comma separator, so 40 becomes "40,00".
        Assert.Equal({"40,00", "10,00", "0,00"}, {tc.lblAprovadoNormalP.Text, tc.lblAprovadoDesd.Text, tc.lblAprovadoNormalT.Text})

        tc.CmdApagar.PerformClick()
        ' Deleting asks for confirmation, and BtSim answers yes. Without it the row would stay.
        Ambiente.Janelas(Of MyYesOrNoMessageBox).Single.BtSim.PerformClick()
        Assert.Equal(0, tc.DGAccao.Rows.Count)
        Assert.Empty(New AccoesServices().GetAllDisciplina(ac.Pk_Accao))
    End Sub

    <Fact>
    Public Sub FormandosGuardaAsHorasAlteradasERetiraOAlunoDaTurmaComRegisto()
        Dim ini = Abre("btnFM")
        Dim ac = NovaTurma(ini, "7")
        ' The trainee starts linked with 100 + 50 = 150 hours (see NovoFormando).
        Dim fo = NovoFormando(ac, "Maria da Silva Santos", "")
        Dim m = Accoes(ini)
        m.TabControl1.SelectedTab = m.tabFormandos
        Dim tf = Acha(Of TabFormandos)(m)

        ' Opens the hours dialog of the first trainee in the grid. The year fields of the form are
        ' stored in the Semestre columns of the link.
        DuploClique(tf.DGListaFormandos)
        Dim j = Ambiente.Janelas(Of J_AlteraHorasFormacaoFormando).Single
        j.txtHorasSala1Ano.Text = "120"
        j.txtHorasFCT2Ano.Text = "35"
        j.txtDiasSala1Ano.Text = "20"
        j.cmdGravar.PerformClick()

        Dim lig = New FormandosServices().GetLigacaoAccaoFormando(ac.Pk_Accao, fo.Pk_FormandoFSE)
        ' The total is 120 + 35 + 50 = 205. The 120 replaces the first-year 100, the untouched 50
        ' second-year hours from NovoFormando stay, and the days (20) are not added.
        Assert.Equal({120.0, 35, 20, 205}, {lig.HorasSala1Semestre, lig.HorasFCT2Semestre, lig.DiasSala1Semestre, lig.TotalHoras})
        ' Cell 10 of the grid row holds the total as a Double, so it is compared with 205.0.
        Assert.Equal(205.0, tf.DGListaFormandos.Rows(0).Cells(10).Value)

        tf.btApagar.PerformClick()
        Ambiente.Janelas(Of MyYesOrNoMessageBox).Single.BtSim.PerformClick()
        Assert.Empty(New FormandosServices().GetFormandosDoCurso(ac.Pk_Accao))
        ' Single only holds if removing the trainee is the one log entry written during this test.
        Dim log = New D_LogCollection().Load().Single
        Assert.Equal("Formando Apagado da Acção", log.Assunto)
        Assert.StartsWith("Formando com ID:" & fo.Pk_FormandoFSE & ", Nome:Maria da Silva Santos", log.Descricao)
    End Sub

    <Fact>
    Public Sub FormadoresGuardaAsHorasAlteradasNaLigacaoATurma()
        Dim ini = Abre("btnFM")
        Dim ac = NovaTurma(ini, "7")
        ' The link starts at 30/20/10 hours per year with TotalSala 50 (see NovoFormador).
        Dim fr = NovoFormador(ac, "João Pereira", 1, "123456789")
        Dim m = Accoes(ini)
        m.TabControl1.SelectedTab = m.tabFormadores

        DuploClique(Acha(Of TabFormadores)(m).DGListaFormadores)
        Dim j = Ambiente.Janelas(Of J_AlterarHorasFormacao).Single
        j.txtHorasSala1Ano.Text = "33"
        j.txtHorasFCT2Ano.Text = "12"
        j.cmdGravar.PerformClick()

        Dim lig = New FormadorEmAccaoCollection().Where(FormadorEmAccao.Columns.Fk_Formador, fr.Pk_Formador).Load().Single
        ' TotalSala = 33 + 20 = 53. The 10 third-year hours are left out on this project, unlike
        ' in the 3- and 4-year test below. FCT hours get their own total, 12.
        Assert.Equal({33.0, 12, 53, 12}, {lig.HorasSala1Semestre, lig.HorasFCT2Semestre, lig.TotalSala, lig.TotalFCT})
    End Sub

    <Fact>
    Public Sub FormadoresOsTotaisDoRodapeTemAsDecimasESeguemAsHorasAlteradas()
        Dim ini = Abre("btnFM")
        Dim ac = NovaTurma(ini, "7")
        Dim fr = NovoFormador(ac, "João Pereira", 1, "123456789")
        ' The link is edited directly before the screen opens, so the footer has to read the
        ' stored 30.5 and show it as "30,50".
        Dim lig = New FormadorEmAccaoCollection().Where(FormadorEmAccao.Columns.Fk_Formador, fr.Pk_Formador).Load().Single
        lig.HorasSala1Semestre = 30.5
        lig.Save()
        Dim m = Accoes(ini)
        m.TabControl1.SelectedTab = m.tabFormadores
        Dim tf = Acha(Of TabFormadores)(m)
        Assert.Equal("30,50", tf.txtTotalSalaAno1.Text)

        DuploClique(tf.DGListaFormadores)
        Dim j = Ambiente.Janelas(Of J_AlterarHorasFormacao).Single
        j.txtHorasSala1Ano.Text = "33"
        j.cmdGravar.PerformClick()
        ' With a single trainer, the footer's first-year class total equals that trainer's value,
        ' now 33.
        Assert.Equal("33,00", tf.txtTotalSalaAno1.Text)
    End Sub

    <Fact>
    Public Sub Caracterizacao3AnosApagarUmaDisciplinaTiraAsSuasHorasDosTotais()
        Dim ini = Abre("btnFM")
        ' Creates a 3-calendar-year project and makes it the one shown, so the 3-year
        ' caracterização tab is used.
        NovoProjecto(ini, 3)
        Dim ac = NovaTurma(ini, "7")
        ' The subject is saved through the service rather than the screen, so the tab must read it
        ' when it opens.
        Call New AccoesServices().SaveDisciplinaAccao(New DisciplinaDaAccao With {.Fk_Accao = ac.Pk_Accao, .Fk_Disciplina = 1, .NomeExtenso = "Matemática", .NormalAprovado = 40})
        Dim tc = Acha(Of TabCaracterizacao3Anos)(Accoes(ini))
        ' This tab writes the hours without decimals ("40"), unlike the "40,00" of the 2-year tab.
        Assert.Equal("40", tc.lblAprovadoNormal.Text)

        tc.CmdApagar.PerformClick()
        Ambiente.Janelas(Of MyYesOrNoMessageBox).Single.BtSim.PerformClick()
        Assert.Equal(0, tc.DGAccao.Rows.Count)
        Assert.Equal("0", tc.lblAprovadoNormal.Text)
    End Sub

    ''' <summary>EP and CEF take their subjects from the school's vocational and basic-education modules, which the sample has.</summary>
    <Theory>
    <InlineData("btnEP")>
    <InlineData("btnCEF")>
    Public Sub CaracterizacaoNaoAcrescentaDisciplinasQuandoVemDosModulosDaEscola(medida As String)
        Dim ini = Abre(medida)
        ' The action is saved directly, because the assertion only concerns the tab that opens for
        ' it.
        Call New AccoesServices().SaveAccao(New Accao With {.Fk_Projecto = SessionData.ProjectoActivo.Pk_Projecto, .NumeroCurso = 1, .NumeroAccao = 1, .Designacao = "TIG", .DesignacaoTurma = "10.º TIG"})

        Assert.False(Acha(Of TabCaracterizacao)(Accoes(ini)).CmdInserirDadosAccao.Visible)
    End Sub

    ''' <summary>Measures other than 1 take the 3- or 4-year tabs when the project spans 3 or 4 calendar years.</summary>
    <Theory>
    <InlineData(2, GetType(TabCaracterizacao), GetType(TabFormandos), GetType(TabFormadores))>
    <InlineData(3, GetType(TabCaracterizacao3Anos), GetType(TabFormandos3Anos), GetType(TabFormadores3Anos))>
    <InlineData(4, GetType(TabCaracterizacao4Anos), GetType(TabFormandos4Anos), GetType(TabFormadores4Anos))>
    Public Sub OsSeparadoresSeguemOsAnosCivisDoProjeto(anos As Integer, car As Type, fos As Type, fes As Type)
        Dim ini = Abre("btnFM")
        NovoProjecto(ini, anos)
        NovaTurma(ini, "7")
        Dim m = Accoes(ini)
        ' Controls(0) of each tab page is the control hosted in it. Its type shows which 2-, 3- or
        ' 4-year variant the menu chose.
        Assert.Equal({car, fos, fes}, {m.tabCaraterizacao, m.tabFormandos, m.tabFormadores}.Select(Function(t) t.Controls(0).GetType))
    End Sub

    <Theory>
    <InlineData(3)>
    <InlineData(4)>
    Public Sub NumProjetoDe3Ou4AnosAsHorasDoTerceiroAnoContamNosTotais(anos As Integer)
        Dim ini = Abre("btnFM")
        NovoProjecto(ini, anos)
        Dim ac = NovaTurma(ini, "7")
        Dim fo = NovoFormando(ac, "Ana Costa", "")
        Dim fr = NovoFormador(ac, "Rui Lopes", 1, "123456789")
        Dim m = Accoes(ini)

        m.TabControl1.SelectedTab = m.tabFormandos
        ' Finds the grid by type, because the tab's control class changes with the number of
        ' years.
        DuploClique(Acha(Of SWF.DataGridView)(m.tabFormandos))
        Dim jf = Ambiente.Janelas(Of J_AlteraHorasFormacaoFormando).Single
        jf.txtHorasSala3Ano.Text = "40"
        jf.cmdGravar.PerformClick()
        m.TabControl1.SelectedTab = m.tabFormadores
        DuploClique(Acha(Of SWF.DataGridView)(m.tabFormadores))
        Dim jr = Ambiente.Janelas(Of J_AlterarHorasFormacao).Single
        jr.txtHorasSala3Ano.Text = "15"
        jr.cmdGravar.PerformClick()

        ' 100 + 50 + 40 = 190. On a 3- or 4-year project, the third-year hours join the total.
        Assert.Equal(190.0, New FormandosServices().GetLigacaoAccaoFormando(ac.Pk_Accao, fo.Pk_FormandoFSE).TotalHoras)
        ' 30 + 20 + 15 = 65. The third-year 15 replaces the link's 10 and now counts in TotalSala.
        Assert.Equal(65.0, New FormadorEmAccaoCollection().Where(FormadorEmAccao.Columns.Fk_Formador, fr.Pk_Formador).Load().Single.TotalSala)
    End Sub

    <Fact>
    Public Sub EX01EscreveOLivroSIIFSEDosFormadoresDoProjeto()
        Dim ini = Abre("btnFM")
        ' Link type 3 with an independent trainer (NovoFormador sets Independente) passes the
        ' checks that the test below breaks.
        NovoFormador(NovaTurma(ini, "7"), "João Pereira", 3, "123456789")
        Dim m = Accoes(ini)

        Dim linhas = Exporta("Formadores.xlsx", Sub() Acha(Of btExportaFormadores)(m).btExelFormadores.PerformClick())

        ' The last row is the trainer's. Only the "4700-123" part of the postal code "4700-123
        ' Braga" goes into the postal-code column, and the independent flag is written as "Sim".
        Assert.Equal({"N - Nacional", "123456789", "12345678", "1 - BI", "João Pereira", "Rua Direita 1", "4700-123", "191 - Portugal", "", "", "12 - Outros Vínculos Análogos", "Sim"}, linhas.Last.Take(12))
    End Sub

    ''' <summary>The trainers' checks stop the export at the first trainer with missing data.</summary>
    <Theory>
    <InlineData(1, "", True, "Não indicou o NIF no formador João Pereira")>
    <InlineData(3, "123456789", False, "O formador João Pereira com vinculo externo tem que ser independente.")>
    Public Sub EX01RecusaFormadorComDadosEmFalta(vinculo As Integer, nif As String, independente As Boolean, aviso As String)
        Dim ini = Abre("btnFM")
        Dim f = NovoFormador(NovaTurma(ini, "7"), "João Pereira", vinculo, nif)
        ' Sets Independente per case, so link type 3 with False triggers the second warning.
        f.Independente = independente
        f.Save()
        Dim m = Accoes(ini)

        ' Recusa expects the warning in the topmost window and no file written.
        Recusa("Formadores.xlsx", aviso, Sub() Acha(Of btExportaFormadores)(m).btExelFormadores.PerformClick())
    End Sub

    <Fact>
    Public Sub EX02ExportaAsHorasDosFormadoresNoAnoEscolhido()
        Dim ini = Abre("btnFM")
        NovoProjecto(ini, 3)
        NovoFormador(NovaTurma(ini, "7"), "Rui Lopes", 1, "123456789")
        Dim m = Accoes(ini)

        Dim linhas = Exporta("Formadores - TI1.xlsx", Sub()
                                                           Acha(Of btExportaFormadoresEntsFormAccao)(m).btExelFormadores.PerformClick()
                                                           Dim j = Ambiente.Janelas(Of JEscolheAnoExportacao).Single
                                                           ' A 3-year project offers three years. Index 2 picks
                                                           ' the third, Today.Year + 2.
                                                           Assert.Equal(3, j.cmbAno.Items.Count)
                                                           j.cmbAno.SelectedIndex = 2
                                                           j.btnOK.PerformClick()
                                                       End Sub)

        ' Course 101, action 7 and the trainer's NIF lead the row. The "10" is the link's
        ' third-year class hours from NovoFormador.
        Assert.Equal({"I - Criar", "101", "7", "123456789", "500123456", CStr(Today.Year + 2), "10", "0"}, linhas.Last.Take(8))
    End Sub

    <Fact>
    Public Sub EX02RecusaUmaAccaoSemNumero()
        Dim ini = Abre("btnFM")
        ' Action number "0" is what this test expects the export to refuse as an action without a
        ' number.
        NovoFormador(NovaTurma(ini, "0"), "Rui Lopes", 1, "123456789")
        Dim m = Accoes(ini)

        Recusa("Formadores - TI1.xlsx", "Não indcou o numero da acção.", Sub()
                                                                              Acha(Of btExportaFormadoresEntsFormAccao)(m).btExelFormadores.PerformClick()
                                                                              Dim j = Ambiente.Janelas(Of JEscolheAnoExportacao).Single
                                                                              j.cmbAno.SelectedIndex = 0
                                                                              j.btnOK.PerformClick()
                                                                          End Sub)
    End Sub

    <Fact>
    Public Sub EX03EscreveOLivroSIIFSEDosFormandosERecusaOsQueNaoTemNIF()
        Dim ini = Abre("btnFM")
        Dim ac = NovaTurma(ini, "7")
        Dim fo = NovoFormando(ac, "Maria da Silva Santos", "")
        Dim m = Accoes(ini)
        ' The same click is reused: first refused for the empty NIF, then accepted once the NIF is
        ' saved.
        Dim clica As Action = Sub() Acha(Of btExportaFormandos)(m).btExelFormandos.PerformClick()

        Recusa("Formandos.xlsx", "Não indicou o NIF no formando Maria da Silva Santos", clica)
        fo.NIF = "234567890"
        fo.Save()
        Dim linhas = Exporta("Formandos.xlsx", clica)

        ' The NIF and the identity document number lead the row. The name and the class "TI1" from
        ' NovaTurma appear further along.
        Assert.Equal({"234567890", "12345678"}, linhas.Last.Take(2))
        Assert.Contains("Maria da Silva Santos", linhas.Last)
        Assert.Contains("TI1", linhas.Last)
    End Sub

    <Fact>
    Public Sub EX04EscreveAsHorasLetivasENaoLetivasPorFormadorNoAnoLetivo()
        Dim ini = Abre("btnEP")
        Dim ac As New Accao With {.Fk_Projecto = SessionData.ProjectoActivo.Pk_Projecto, .NumeroCurso = 1, .NumeroAccao = 1, .Designacao = "TIG", .DesignacaoTurma = "10.º TIG", .Fk_Turma = 1, .Ano = SessionData.ProjectoActivo.DataInicio.Year}
        Call New AccoesServices().SaveAccao(ac)
        NovoFormador(ac, "Maria Helena Araújo", 1, "201234569")
        Dim m = Accoes(ini)

        ' The summary is an .xls file, so it is read with the binary reader of ExcelDataReader
        ' rather than ClosedXML.
        Using s = File.OpenRead(ExportaResumoFinal(m)), r = Excel.ExcelReaderFactory.CreateBinaryReader(s)
            Dim t = r.AsDataSet().Tables(0)
            ' Two blocks of ten months, September to June, start at columns 1 and 13, each
            ' followed by its total at 11 and 23.
            Assert.Equal({"Nome", "set", "total", "set", "total"}, {0, 1, 11, 13, 23}.Select(Function(c) CStr(t.Rows(0)(c)).Trim()))
            ' Non-teaching hours (suite's non-teaching periods) then teaching hours (class summaries) per month, September to June.
            Assert.Equal({"Maria Helena Araújo", "22,35", "14"}, {0, 11, 23}.Select(Function(c) CStr(t.Rows(1)(c))))
        End Using
    End Sub

    <Fact>
    Public Sub FichaDeExecucaoFisicaDaAsHorasDoAlunoEmCadaAccao()
        Abre("btnEP")
        Dim p = SessionData.ProjectoActivo
        ' Two actions, numbers 1 and 2, on the same class, each spanning the whole project.
        Dim acs = {1, 2}.Select(Function(n) New Accao With {.Fk_Projecto = p.Pk_Projecto, .NumeroCurso = 1, .NumeroAccao = n, .Designacao = "TIG", .DesignacaoTurma = "10.º TIG", .Fk_Turma = 1, .Ano = p.DataInicio.Year, .Inicio = p.DataInicio, .Fim = p.DataFim}).ToList
        acs.ForEach(Sub(ac) Call New AccoesServices().SaveAccao(ac))
        ' Ana Beatriz Costa (process 1001) has 100 class hours in the first action and 40 in the second.
        Dim fo = NovoFormando(acs(0), "Ana Beatriz Costa", "245118723")
        ' Fk_Aluno ties the trainee to the sample's student with process number 1001, the key the
        ' sheet rows are filtered on below.
        fo.Fk_Aluno = 1
        fo.Financiado = True
        fo.Save()
        Call New FormandosServices().SaveLigacaoFormando(New FormandoEmAccao With {.Fk_Formando = fo.Pk_FormandoFSE, .Fk_Accao = acs(1).Pk_Accao, .HorasSala1Semestre = 40, .TotalHoras = 40})

        Using wb As New XLWorkbook(New MemoryStream(ExecucaoFisica.CriaDocXLSX(p.Pk_Projecto, 1, p.DataInicio.Year)))
            ' From row 3: the action's number in column 8, the process number in 12 and the class hours in 17.
            Dim ana = wb.Worksheet(1).RowsUsed().Where(Function(r) r.RowNumber > 2 AndAlso r.Cell(12).GetString() = "1001")
            ' OrderBy makes the comparison independent of the order in which the sheet lists the
            ' two actions.
            Assert.Equal({"1:100", "2:40"}, ana.Select(Function(r) r.Cell(8).GetString() & ":" & r.Cell(17).GetString()).OrderBy(Function(x) x))
        End Using
    End Sub

    <Fact>
    Public Sub FichaDeExecucaoFisicaDeUmProjetoSemAccoesSoTemOCabecalho()
        Abre("btnEP")
        Dim p = SessionData.ProjectoActivo

        Using wb As New XLWorkbook(New MemoryStream(ExecucaoFisica.CriaDocXLSX(p.Pk_Projecto, 1, p.DataInicio.Year)))
            ' Rows 1 and 2 hold the header. With no actions no data row follows, so the last used
            ' row is 2.
            Assert.Equal(2, wb.Worksheet(1).LastRowUsed().RowNumber())
        End Using
    End Sub

    <Fact>
    Public Sub EX04UmaExportacaoMaisCurtaNaoGuardaOFimDaAnterior()
        Dim ini = Abre("btnEP")
        Dim ac As New Accao With {.Fk_Projecto = SessionData.ProjectoActivo.Pk_Projecto, .NumeroCurso = 1, .NumeroAccao = 1, .Designacao = "TIG", .DesignacaoTurma = "10.º TIG", .Fk_Turma = 1, .Ano = SessionData.ProjectoActivo.DataInicio.Year}
        Call New AccoesServices().SaveAccao(ac)
        Dim f = NovoFormador(ac, "Maria Helena Araújo", 1, "201234569")
        Dim m = Accoes(ini)
        Dim primeira = File.ReadAllBytes(ExportaResumoFinal(m))

        f.Nome = "Maria Araújo"
        f.Save()

        ' Removing "Helena " shortens the name by 7 characters. The second file must be exactly
        ' that much shorter, so no bytes of the longer first export may remain at its end.
        Assert.Equal(primeira.Length - "Helena ".Length, File.ReadAllBytes(ExportaResumoFinal(m)).Length)
    End Sub

    <Fact>
    Public Sub EX04NoCEFAsHorasNaoLetivasSaoOsTemposDe50MinutosEmHoras()
        Dim ini = Abre("btnCEF")
        Dim ac As New Accao With {.Fk_Projecto = SessionData.ProjectoActivo.Pk_Projecto, .NumeroCurso = 1, .NumeroAccao = 1, .Designacao = "CEF", .DesignacaoTurma = "9.º CEF", .Fk_Turma = 1, .Ano = SessionData.ProjectoActivo.DataInicio.Year}
        Call New AccoesServices().SaveAccao(ac)
        NovoFormador(ac, "Maria Helena Araújo", 1, "201234569")
        Dim m = Accoes(ini)

        Using s = File.OpenRead(ExportaResumoFinal(m)), r = Excel.ExcelReaderFactory.CreateBinaryReader(s)
            Dim t = r.AsDataSet().Tables(0)
            ' The suite's 18 non-teaching summaries, each a 50-minute period: 2 months of 3 and 6 of 2 give 2,5 and 1,67 hours.
            Assert.Equal({"Maria Helena Araújo", "15,02"}, {0, 11}.Select(Function(c) CStr(t.Rows(1)(c))))
        End Using
    End Sub

#Region "Passos"

    Private Shared Function Abre(medida As String) As Inicial
        ' Every test logs in again as the same user.
        Ambiente.Entra("admin", "admin123!")
        ' The earlier tests' screens answer to the session current when a message goes out: they leave the bus, as at "Sair".
        MilaLia.Core.Bus.WeakReferenceBus.Instance().ClearFor(System.Web.HttpContext.Current.Session.SessionID)
        ' Lets the pending idle work of the application run before the Inicial window is looked
        ' up. Single requires exactly one such window.
        SWF.Application.RaiseIdle(EventArgs.Empty)
        Dim ini = Ambiente.Janelas(Of Inicial)().Single()
        ' The measure is picked by the name of its button inside MenuMedidas, e.g. "btnFM" or
        ' "btnEP".
        Acha(Of SWF.Button)(Acha(Of MenuMedidas)(ini), medida).PerformClick()
        Return ini
    End Function

    Private Shared Function Accoes(ini As Inicial) As MenuAccoesNew
        ' Clicking the Acções label of the menu bar loads MenuAccoesNew inside the main window.
        Clica(ini.Cabecalho.BarraMenu1.LblAccoes)
        Return Acha(Of MenuAccoesNew)(ini)
    End Function

    ''' <summary>A project of the measure from September to August, over the given calendar years.</summary>
    Private Shared Sub NovoProjecto(ini As Inicial, anos As Integer)
        ' The project's type is chosen with the dialog's default choice.
        Acha(Of ListaProjectos)(ini).CmdAdicionarProjecto.PerformClick()
        Ambiente.Janelas(Of JTipoProjeto).Single.btEscolher.PerformClick()
        Dim j = Ambiente.Janelas(Of J_InserirProjecto).Single
        j.txtNumeroProjecto.Text = "POCH-" & anos
        j.txtDataInicio.Text = "01-09-" & Today.Year
        ' For anos = 3, the project runs from 01-09-Y to 31-08-(Y+2), covering calendar years Y,
        ' Y+1 and Y+2. The number "POCH-3" is used below to find it.
        j.txtDataFim.Text = "31-08-" & (Today.Year + anos - 1)
        j.txtNMeses.Text = "14"
        j.txtNumMin.Text = "50"
        j.chkProjectoActivo.Checked = True
        j.CmdGravar.PerformClick()
        ' Saving the project opens the cost-structure window. It is closed so that later Single
        ' lookups of windows stay unambiguous.
        Ambiente.Janelas(Of J_EstruturaCustos).Single.Close()
        ' Selecting the new project in the header's combo, by the key looked up through its
        ' number, makes the following screens work on it.
        ini.Cabecalho.cmbProjeto.SelectedValue = New ProjectoCollection().Where(Projecto.Columns.Numero, "POCH-" & anos).Load()(0).Pk_Projecto
    End Sub

    Private Shared Function NovaTurma(ini As Inicial, numeroAccao As String) As Accao
        Acha(Of ListaCursos)(ini).CmdInserirCurso.PerformClick()
        Dim j = Ambiente.Janelas(Of J_InserirCurso).Single
        ' Course 101 and class "TI1" are the values the SIIFSE exports are expected to write back.
        j.txtNumeroCurso.Text = "101"
        j.txtNumeroAccao.Text = numeroAccao
        j.txtDesignacao.Text = "Técnico de Informática"
        j.txtTurma.Text = "TI1"
        j.CmdGravar.PerformClick()
        ' Single assumes the active project had no action before this one.
        Return New AccoesServices().GetListaAccoesDoProjecto(SessionData.ProjectoActivo.Pk_Projecto).Single
    End Function

    Private Shared Function NovoFormando(ac As Accao, nome As String, nif As String) As Formando
        ' A trainee with an empty NIF is allowed here, so the tests can hit the export's NIF
        ' check.
        Dim f As New Formando With {.Nome = nome, .NIF = nif, .NumeroDocumentoIdentificacao = "12345678", .DataNascimento = "2008-03-01", .Sexo = "F",
            .Fk_TipoDocumentoIdentificacao = 1, .Fk_Habilitacoes = 1, .Fk_EscalaoRendimento = 1, .Fk_SituacaoEmprego = 1, .Fk_SituacaoFormando = 2}
        f.Save()
        ' TotalHoras is given as 100 + 50 = 150, matching the two semesters set in the same link.
        Call New FormandosServices().SaveLigacaoFormando(New FormandoEmAccao With {.Fk_Formando = f.Pk_FormandoFSE, .Fk_Accao = ac.Pk_Accao,
            .HorasSala1Semestre = 100, .HorasSala2Semestre = 50, .TotalHoras = 150})
        Return f
    End Function

    Private Shared Function NovoFormador(ac As Accao, nome As String, vinculo As Integer, nif As String) As Formador
        ' CodigoPostal carries the town after the code, so EX01 must split off "4700-123".
        ' Independente is True, so link type 3 passes unless a test clears it.
        Dim f As New Formador With {.Nome = nome, .Fk_Professor = 1, .Fk_Vinculo = vinculo, .NumeroProcesso = "1", .NumeroDocumentoIdentificacao = "12345678",
            .NIF = nif, .Tipo = 1, .Independente = True, .NumeroCAP = "C1", .ValidadeCAP = "2030", .Morada = "Rua Direita 1", .CodigoPostal = "4700-123 Braga",
            .Pais = "Portugal", .Fk_Projecto = ac.Fk_Projecto}
        Call New FormadoresServices().SaveFormador(f)
        ' TotalSala 50 = 30 + 20, without the 10 third-year hours.
        Call New FormadoresServices().SaveLigacoesFormadorTurma(New FormadorEmAccaoCollection From {
            New FormadorEmAccao With {.Fk_Formador = f.Pk_Formador, .Fk_Accao = ac.Pk_Accao, .HorasSala1Semestre = 30, .HorasSala2Semestre = 20,
                .HorasSala3Semestre = 10, .TotalSala = 50}})
        Return f
    End Function

    Private Shared Function Exporta(ficheiro As String, clique As Action) As List(Of String())
        Dim p = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "downloads", ficheiro)
        ' Deleting first means the workbook read below can only be the one this click wrote.
        File.Delete(p)
        clique()
        Using wb As New XLWorkbook(p)
            Dim ws = wb.Worksheet(1)
            ' Every row is read from column 1 to the sheet's last used column, so all rows have
            ' the same width and empty cells come back as "".
            Return ws.RowsUsed().Select(Function(r) Enumerable.Range(1, ws.LastColumnUsed().ColumnNumber).Select(Function(c) r.Cell(c).GetString()).ToArray()).ToList()
        End Using
    End Function

    ''' <summary>Exports the final summary of the project's first school year and returns the file's path.</summary>
    Private Shared Function ExportaResumoFinal(m As MenuAccoesNew) As String
        Dim ano = SessionData.ProjectoActivo.DataInicio.Year
        ' The file is named after the project's first school year, e.g. "Resumo final 2024.xls"
        ' when the project starts in 2024.
        Dim p = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "downloads", "Resumo final " & ano & ".xls")
        File.Delete(p)
        Acha(Of btExportaResumoFinal)(m).btExelFormando.PerformClick()
        Dim j = Ambiente.Janelas(Of JEscolheAnoLetivo).Single
        ' The year is chosen by value, not by index, so it works whatever years the list offers.
        j.cmbAno.SelectedValue = ano
        j.btnOK.PerformClick()
        Return p
    End Function

    Private Shared Sub Recusa(ficheiro As String, aviso As String, clique As Action)
        Dim p = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "downloads", ficheiro)
        File.Delete(p)
        clique()
        ' The refusal is taken to be the most recently opened form.
        Dim caixa = SWF.Application.OpenForms.Cast(Of SWF.Form).Last
        ' The text is searched across the form and all its child controls, because the message may
        ' sit in a label rather than the title.
        Assert.Contains(aviso, Textos(caixa))
        caixa.Close()
        ' The file was deleted before the click, so its absence shows the refused export wrote
        ' nothing.
        Assert.False(File.Exists(p))
    End Sub

    Private Shared Function Textos(c As SWF.Control) As String
        ' Walks the control tree depth-first and joins each control's text with line feeds.
        Return c.Text & vbLf & String.Join(vbLf, c.Controls.Cast(Of SWF.Control).Select(AddressOf Textos))
    End Function

    Private Shared Sub DuploClique(g As SWF.DataGridView)
        ' Needs a first row. The current cell is set first so that handlers reading the current
        ' row see row 0.
        g.CurrentCell = g.Rows(0).Cells(0)
        ' OnCellDoubleClick is protected, so it is invoked through reflection with NonPublic and
        ' Instance flags. This raises CellDoubleClick for cell (0, 0) as a user's double-click
        ' would.
        GetType(SWF.DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New SWF.DataGridViewCellEventArgs(0, 0)})
    End Sub

#End Region

End Class
