' Lets the user choose analytic-plan cost centres for one analytic entry (DTOAnalitica) and hands
' the edited entry back through the SelecionouDados event. PopulateForm loads the plan accounts
' and the class/subject data for the school year taken from the entry date.
' PopulateFormParaValidacao does the same after setting an extra check. The grids then fill in a
' cascade: ticked level-1 rows filter the level-5 account grid through FiltraContas, and ticked
' accounts feed PreencheTabelaContaFinais, which builds the result grid DGAnalitica and recomputes
' costs and totals. LinhasAnalitica is the working list that every stage reads and edits, and each
' grid row keeps its DTO in Tag. BtEscolher validates, writes the list back only when
' HouveAlteracoes is set, raises the event and closes the form.
Imports ContabilidadeDAL
Imports ContabilidadeDAL.DAL
Imports ContabilidadeDAL.DALDTOs
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core
Imports MilaLia.Core.Web
Imports ProjectosFSE.DAL.ProjFs
Imports ProjectosFSE.Domain.Enums
Imports ProjectosFSE.Domain.Options

Public Class JSelecaoPlanoAnalitico

    Inherits FormBase

    ''' <summary>
    ''' Tracks unsaved edits. PopulateForm switches its warnings off while it fills the controls, so
    ''' that programmatic filling does not count as a user change.
    ''' </summary>
    Private dirtyWarning As WarningOnDirty = New WarningOnDirty()
    Private PlanoServ As PlanoAnaliticoService = New PlanoAnaliticoService
    ''' <summary>
    ''' Working copy of the entry's analytic lines. Untick handlers remove items from it and
    ''' PreencheTabelaContaFinais appends to it. It replaces the entry's lines in BtEscolher only
    ''' when HouveAlteracoes is True.
    ''' </summary>
    Private LinhasAnalitica As List(Of DTOAnalitica.Linha) = New List(Of DTOAnalitica.Linha)
    Private DadosAnalitica As DTOAnalitica
    ''' <summary>
    ''' Plan accounts of every level in one flat list, told apart by Grau (1 to 5). Each grid and
    ''' the combo filter this list by Grau.
    ''' </summary>
    Private ListaDados As List(Of DTOPlanoAnalitico) = New List(Of DTOPlanoAnalitico)
    Private AnoLetivo As Integer = 0
    ''' <summary>
    ''' Set by the checkbox handlers and merged with OrElse by the class/subject/hours callbacks, so
    ''' a later "no change" callback cannot clear an earlier change. It is sent out with
    ''' SelecionouDados.
    ''' </summary>
    Private HouveAlteracoes As Boolean = False
    ''' <summary>
    ''' Public and read inside PopulateForm, for the hours column and for NumHorasIniciais, so the
    ''' caller must set it before PopulateForm.
    ''' </summary>
    Public MostrarColunaHoras As Boolean = False
    ''' <summary>
    ''' When the entry starts with exactly one line and hours are shown, that line's hours are kept
    ''' in NumHorasIniciais and copied onto every line added later.
    ''' </summary>
    Private NumRegistosIniciais As Integer
    Private NumHorasIniciais As Double
    ''' <summary>
    ''' When True, BtEscolher runs DadosValidosParaSaldosIniciais before any other check.
    ''' </summary>
    Public ValidarDadosSaldosInicias As Boolean
    Private PodeCriarLancamentoTipo As Boolean
    ''' <summary>
    ''' Both fields are set by PopulateFormParaValidacao. When the flag is on, every line's analytic
    ''' account must end with the same character as _ContaAnaliticaInicialParaValidacao.
    ''' </summary>
    Private _ValidarUltimoDigitoConta As Boolean = False
    Private _ContaAnaliticaInicialParaValidacao As String = ""
    Private DadosTurmasDisciplinas As DTOTurmasDisciplinas
    Private _IconeEditar As Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle
    Private AnoEconomico As Integer = 0

    Public Overloads Sub PopulateFormParaValidacao(DadosAnalitica As DTOAnalitica, ValidarUltimoDigitoConta As Boolean, ContaAnaliticaInicialParaValidacao As String)
        _ValidarUltimoDigitoConta = ValidarUltimoDigitoConta
        _ContaAnaliticaInicialParaValidacao = ContaAnaliticaInicialParaValidacao
        PopulateForm(DadosAnalitica)
    End Sub

    ''' <summary>
    ''' Fills the form from DadosAnalitica. The order matters: the data lists must exist before the
    ''' combo is filled, and the combo must be filled before PreencheNivel1, because FiltraContas
    ''' reads the combo's selected value.
    ''' </summary>
    Public Overloads Sub PopulateForm(ByVal DadosAnalitica As DTOAnalitica, Optional Tipo As ContabilidadeAnaliticaService.TipoCusto = ContabilidadeAnaliticaService.TipoCusto.TodosCustos, Optional PodeCriarLancamentoTipo As Boolean = False)

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        _IconeEditar = MyResources.GetIcon(MyResourcesIcons.Editar)
        Me.DadosAnalitica = DadosAnalitica
        LinhasAnalitica = DadosAnalitica.GetLinhasInfoAnalitica
        ' Lines without a level-1 code are dropped from the working list. NumRegistosIniciais
        ' below is counted from DadosAnalitica again, not from this filtered list.
        LinhasAnalitica.RemoveAll(Function(x) x.CodNivel1 = "")
        ' AnoEconomico keeps the calendar year for September to December and uses the previous
        ' year otherwise. For example, 2017-10-05 gives 2017 and 2018-02-10 also gives 2017.
        Select Case DadosAnalitica.Data.Month
            Case 9, 10, 11, 12
                AnoEconomico = DadosAnalitica.Data.Year
            Case Else
                AnoEconomico = DadosAnalitica.Data.Year - 1
        End Select
        ' The school year follows the same September rule. For example, 2021-03-15 gives AnoLetivo
        ' 2020, and the warning label would read "2020/2021".
        AnoLetivo = DadosAnalitica.Data.Year
        If DadosAnalitica.Data.Month < 9 Then AnoLetivo = DadosAnalitica.Data.Year - 1
        ' Plan accounts are requested with the Utils teaching-type flags. Accounts whose code
        ' starts with "90" and accounts marked CustoIndireto are discarded.
        ListaDados = PlanoServ.GetDicContaPlanoAnalitico(1, AnoLetivo, Utils.TemRegular(), Utils.TemProfissional(), Utils.TemRecorrente(), Utils.TemEfa(), True, True).Values.ToList.FindAll(Function(x) x.Conta.StartsWith("90") = False AndAlso x.CustoIndireto = False)
        ' From 2020 on, the class/subject data comes from the plan service's relation. Earlier
        ' years use TurmasDisciplinasService. Either way, DadosTurmasDisciplinas is what
        ' EscolheuTurmas later queries.
        If AnoLetivo >= 2020 Then
            Dim Relacao = PlanoServ.GetRelacaoTurmasDisciplinas(AnoLetivo, True)
            DadosTurmasDisciplinas = DTORelacaoTurmasDisciplinas.ToDTOturmaDisciplina(Relacao)
        Else
            Dim serv As New TurmasDisciplinasService(True)
            DadosTurmasDisciplinas = serv.GetDisciplinasTurmasAlunos(AnoLetivo, Utils.TemRegular(), Utils.TemProfissional(), Utils.TemRecorrente(), Utils.TemEfa(), True)
        End If

        lblSemContas.Text = ""
        If ListaDados.Count = 0 Then lblSemContas.Text = "Alguns centro de custos não estão definidos para o Ano Letivo " & AnoLetivo & "/" & AnoLetivo + 1

        ' A specific cost type removes the level-5 accounts of other types. Levels 1 to 4 are
        ' kept, so the level-1 grid still lists them.
        If Tipo <> ContabilidadeAnaliticaService.TipoCusto.TodosCustos Then ListaDados.RemoveAll(Function(x) x.Grau = 5 AndAlso x.Tipo.TipoCusto <> Tipo)

        NumRegistosIniciais = DadosAnalitica.GetLinhasInfoAnalitica.Count
        ' The count is checked first, so FirstOrDefault here finds the single line.
        If NumRegistosIniciais = 1 And MostrarColunaHoras Then NumHorasIniciais = DadosAnalitica.GetLinhasInfoAnalitica.FirstOrDefault.Horas

        PreencheComboTipoCusto(Tipo)
        PreencheNivel1()

        TxtContaPOC.Text = DadosAnalitica.Conta
        ' The date 1900-01-01 is treated as "no date" and shown as an empty text box.
        TxtData.Text = If(DadosAnalitica.Data = New Date(1900, 1, 1), "", DadosAnalitica.Data.ToString("dd-MM-yyyy"))
        TxtDescricao.Text = DadosAnalitica.Descricao
        TxtValor.Text = DadosAnalitica.Valor.ToString("F")
        ' Warnings are switched back on only after every programmatic fill above is done.
        dirtyWarning.SetWarningsToEnableTo(True)
        ' The account panel, the totals panel and the cost column appear only for entries linked
        ' to a POC entry (IdLancamentoPOC > 0).
        PnlConta.Visible = DadosAnalitica.IdLancamentoPOC > 0
        PnlTotal.Visible = DadosAnalitica.IdLancamentoPOC > 0
        dgtCusto.Visible = DadosAnalitica.IdLancamentoPOC > 0
        dgtHoras.Visible = MostrarColunaHoras
        Me.PodeCriarLancamentoTipo = PodeCriarLancamentoTipo
    End Sub

    Private Sub JSelecaoPlanoAnalitico_Load(sender As Object, e As EventArgs) Handles Me.Load
        Style.Styler.ForceApply(Me)
        ' BtEscolher is the control the dirty warning refers to, and the whole form is watched for
        ' changes.
        dirtyWarning.SetWarningControl(BtEscolher)
        dirtyWarning.SetControlsToHandlerWhenDirty({Me})
    End Sub

    ''' <summary>
    ''' A line counts as an error when its level-1 code is "91", the last character of its level-5
    ''' code is not "4", and it has no selected classes.
    ''' </summary>
    Function TemErrosTurmas() As Boolean
        Return LinhasAnalitica.Exists(Function(x) (x.CodNivel1 = "91" And Microsoft.VisualBasic.Right(x.CodNivel5, 1) <> "4") And x.ListaTurmasSel.Count = 0)
    End Function

    ''' <summary>
    ''' Same condition as TemErrosTurmas, but tested against the selected disciplines.
    ''' </summary>
    Function TemErrosDisciplinas() As Boolean
        Return (LinhasAnalitica.Exists(Function(x) (x.CodNivel1 = "91" And Microsoft.VisualBasic.Right(x.CodNivel5, 1) <> "4") And x.ListaDisciplinasSel.Count = 0))
    End Function

    ''' <summary>
    ''' Checks run in this order: initial balances, classes, disciplines, last digit. The first
    ''' failure shows a warning and returns, leaving the form open so the user can correct it.
    ''' </summary>
    Private Sub BtEscolher_Click(sender As Object, e As EventArgs) Handles BtEscolher.Click

        If ValidarDadosSaldosInicias = True AndAlso DadosValidosParaSaldosIniciais(DadosAnalitica) = False Then Exit Sub

        If TemErrosTurmas() Then
            MyMsg.W("Existem contas do ensino sem turmas atribuídas")
            Exit Sub
        End If

        If TemErrosDisciplinas() Then
            MyMsg.W("Existem contas do ensino sem disciplinas atribuídas")
            Exit Sub
        End If

        ' For example, if the initial account ends in "3", the first line whose account ends in
        ' anything else stops the confirmation.
        If _ValidarUltimoDigitoConta Then
            For Each Linha In LinhasAnalitica
                If Microsoft.VisualBasic.Right(Linha.ContaAnalitica, 1) <> Microsoft.VisualBasic.Right(_ContaAnaliticaInicialParaValidacao, 1) Then
                    MyMsg.W("O ultimo dígito da conta não é '" & Microsoft.VisualBasic.Right(_ContaAnaliticaInicialParaValidacao, 1) & "'")
                    Exit Sub
                End If
            Next
        End If

        ' Without changes, DadosAnalitica keeps the lines it arrived with.
        If HouveAlteracoes Then DadosAnalitica.SetLinhasAnalitica(LinhasAnalitica)
        If AnoEconomico >= 2017 Then
            EnviaDados()
        Else
            EnviaDados()
        End If

    End Sub

    ''' <summary>
    ''' The event is raised before Close and Dispose, so subscribers read DadosAnalitica while the
    ''' form still exists. Afterwards every handler is detached, so the disposed form keeps no
    ''' references to its subscribers.
    ''' </summary>
    Private Sub EnviaDados()

        RaiseEvent SelecionouDados(DadosAnalitica, HouveAlteracoes)
        Me.Cursor = Cursors.Default
        Me.Close()
        Me.Dispose()
        DisposeHandlers()

    End Sub

    ''' <summary>
    ''' Adds one row per level-1 account, ticked when some working line already uses that code. The
    ''' Tag keeps the DTO for GetLinhasSelecionadasNivel1. The method ends by cascading into the
    ''' account grid.
    ''' </summary>
    Private Sub PreencheNivel1()
        Dim Lista1 = ListaDados.FindAll(Function(x) x.Grau = 1)
        DGNivel1.Rows.Clear()

        For Each item In Lista1
            Dim ContaN1 = item.Conta
            Dim Existe As Boolean = False
            If LinhasAnalitica.Exists(Function(x) x.CodNivel1 = ContaN1) Then Existe = True
            DGNivel1.Rows.Add(Existe, item.Conta & " » " & item.PrimeiroNivel)
            DGNivel1.LastRow.Tag = item
        Next

        PreencheGridEscolhaContas(FiltraContas)
    End Sub

    ''' <summary>
    ''' Sums the student-count column of DGAnalitica. An empty cell converts to 0.
    ''' </summary>
    Private Function GetTotalAlunos() As Integer
        Dim num As Integer = 0
        For m As Integer = 0 To DGAnalitica.Rows.Count - 1
            Dim Dr As DataGridViewRow = DGAnalitica.Rows(m)
            num += CInt(Dr.Cells(dgtNAlunos.Index).Value)
        Next
        Return num
    End Function

    ''' <summary>
    ''' Splits the entry value across lines in proportion to their students. For example, Valor 300
    ''' with rows of 10 and 20 students gives 10 per student, so the costs are 100 and 200. With
    ''' zero students in total, every cost stays 0 and no division happens.
    ''' </summary>
    Private Sub AtualizaCustoLinha()
        Dim TotAluno = GetTotalAlunos()
        Dim Custo As Double = 0

        If TotAluno <> 0 Then Custo = DadosAnalitica.Valor / TotAluno

        For m As Integer = 0 To DGAnalitica.Rows.Count - 1
            Dim Dr As DataGridViewRow = DGAnalitica.Rows(m)
            Dim Custof As Double = CInt(Dr.Cells(dgtNAlunos.Index).Value) * Custo
            Dr.Cells(dgtCusto.Index).Value = Custof.ToString("0.0000")
            ' The cost is written to the cell and to the row's Linha, so the working list carries
            ' the same figure that CalculaTotais sums.
            TryCast(Dr.Tag, DTOAnalitica.Linha).Custo = Custof
        Next
    End Sub

    ''' <summary>
    ''' AtualizaCustoLinha runs first, so the sums below read fresh cost cells instead of stale
    ''' ones.
    ''' </summary>
    Private Sub CalculaTotais()
        AtualizaCustoLinha()
        Dim Alunos As Integer = 0
        Dim Custos As Double = 0

        For m As Integer = 0 To DGAnalitica.Rows.Count - 1
            Dim Dr As DataGridViewRow = DGAnalitica.Rows(m)
            Alunos += CInt(Dr.Cells(dgtNAlunos.Index).Value)
            Custos += CDbl(Dr.Cells(dgtCusto.Index).Value)
        Next
        TxtCusto.Text = Custos.ToString("0.00")
        TxtTotalAlunos.Text = Alunos.ToString()
    End Sub

    ''' <summary>
    ''' Callback for an hours edit on the current DGAnalitica row. It updates the Linha in the row's
    ''' Tag and the hours cell, and does nothing when there is no row or no data.
    ''' </summary>
    Private Sub AlterouHoras(Info As DTOCargaHoraria.Linha, AlterouDados As Boolean)
        HouveAlteracoes = HouveAlteracoes OrElse AlterouDados
        Dim Dr As DataGridViewRow = DGAnalitica.CurrentRow
        If Dr Is Nothing OrElse Info Is Nothing Then Exit Sub
        Dim LinhaAnalitica As DTOAnalitica.Linha = TryCast(Dr.Tag, DTOAnalitica.Linha)
        If LinhaAnalitica Is Nothing Then Exit Sub
        LinhaAnalitica.Horas = Info.Horas
        Dr.Cells(dgtHoras.Index).Value = Info.Horas.ToString("0.00")
    End Sub

    ''' <summary>
    ''' Callback from a class picker. It aligns the current line's selected classes with the given
    ''' ids, removing unlisted classes and adding missing ones as new DTOTurmas built from
    ''' ListaTurmas. It then recomputes disciplines and students.
    ''' </summary>
    Private Sub EscolheuTurmas(ListaIdsTurmasSel As List(Of Integer), ListaTurmas As List(Of DTOTurmas), HaAlteracoes As Boolean)
        HouveAlteracoes = HouveAlteracoes OrElse HaAlteracoes
        If HaAlteracoes Then
            Dim Dr As DataGridViewRow = DGAnalitica.CurrentRow
            Dim LinhaAnalitica As DTOAnalitica.Linha = TryCast(Dr.Tag, DTOAnalitica.Linha)
            If LinhaAnalitica IsNot Nothing Then
                ' Unselected classes are removed first, so the loop below adds only ids that are
                ' not yet present. Classes already selected keep their existing objects.
                LinhaAnalitica.ListaTurmasSel.RemoveAll(Function(x) ListaIdsTurmasSel.Contains(x.IdTurma) = False)

                For Each idturma In ListaIdsTurmasSel
                    'o If que se segue ft com que n sejam adicionadas como selecionadas as turmas que ja eram. em qp AtualizaTurmas ha codigo que iteira sobre a info ja selecionada prenchendo o mesmo
                    If LinhaAnalitica.ListaTurmasSel.Exists(Function(y) y.IdTurma = idturma) = False Then
                        Dim Turma As DTOTurmas = ListaTurmas.Find(Function(x) x.IdTurma = idturma)
                        If Turma IsNot Nothing Then
                            Dim NewTurma As DTOTurmas = New DTOTurmas(Turma.PkTabela, idturma, Turma.IdEscola, Turma.IdAnoEscolar, Turma.NomeTurma, Turma.IdNivel)
                            LinhaAnalitica.ListaTurmasSel.Add(NewTurma)
                        End If
                    End If
                Next
                ' Disciplines and student count are recalculated for the new class set. This
                ' resets the selected disciplines to those returned for these classes.
                Dim DadosTurmas = DadosTurmasDisciplinas.GetDisciplinasTurmasAlunos(LinhaAnalitica.IdEscola, LinhaAnalitica.IdNivel, LinhaAnalitica.ListaTurmasSel, LinhaAnalitica.TipoEnsino, True)
                LinhaAnalitica.ListaDisciplinasSel = DadosTurmas.ListaDisciplinas
                LinhaAnalitica.TodasDisciplinas = DadosTurmas.ListaDisciplinas.Clone
                LinhaAnalitica.NumAlunos = DadosTurmas.NumAlunos

                ' The row cells are refreshed from the Linha, and CalculaTotais then redistributes
                ' the cost, since the student counts changed.
                Dr.Cells(dgtTurmas.Index).Value = "(" & LinhaAnalitica.ListaTurmasSel.Count & ") Turma(s)"
                Dr.Cells(dgtTurmas.Index).ToolTipText = LinhaAnalitica.DaDescricaoTurmas
                Dr.Cells(dgtDisciplinas.Index).Value = "(" & LinhaAnalitica.ListaDisciplinasSel.Count & ") Disciplina(s)"
                Dr.Cells(dgtDisciplinas.Index).ToolTipText = LinhaAnalitica.DaDescricaoDisciplinas
                Dr.Cells(dgtNAlunos.Index).Value = LinhaAnalitica.NumAlunos
                Dr.Cells(dgtCusto.Index).Value = LinhaAnalitica.Custo.ToString("0.0000")
                CalculaTotais()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Discipline counterpart of EscolheuTurmas. It keeps selected entries whose ids are listed and
    ''' adds new DTODisciplina objects for the rest. The student count is not recalculated here.
    ''' </summary>
    Private Sub EscolheuDisciplinas(ListaIdsDisciplinasSel As List(Of Integer), ListaDisciplinas As List(Of DTODisciplina), HaAlteracoes As Boolean)
        HouveAlteracoes = HouveAlteracoes OrElse HaAlteracoes
        If HaAlteracoes Then
            Dim Dr As DataGridViewRow = DGAnalitica.CurrentRow
            Dim LinhaAnalitica As DTOAnalitica.Linha = TryCast(Dr.Tag, DTOAnalitica.Linha)
            If LinhaAnalitica IsNot Nothing Then
                LinhaAnalitica.ListaDisciplinasSel.RemoveAll(Function(x) ListaIdsDisciplinasSel.Contains(x.IdDisciplina) = False)
                For Each IdDisciplina In ListaIdsDisciplinasSel
                    If LinhaAnalitica.ListaDisciplinasSel.Exists(Function(y) y.IdDisciplina = IdDisciplina) = False Then
                        Dim Disciplina = ListaDisciplinas.Find(Function(x) x.IdDisciplina = IdDisciplina)
                        If Disciplina IsNot Nothing Then
                            Dim DisciplinaNova As New DTODisciplina(Disciplina.PkTabela, IdDisciplina, Disciplina.IdEscola, Disciplina.NomeDisciplina)
                            ' The constructor call carries no class id, so IdTurma is copied
                            ' afterwards.
                            DisciplinaNova.IdTurma = Disciplina.IdTurma
                            LinhaAnalitica.ListaDisciplinasSel.Add(DisciplinaNova)
                        End If
                    End If
                Next

                Dr.Cells(dgtTurmas.Index).Value = "(" & LinhaAnalitica.ListaTurmasSel.Count & ") Turma(s)"
                Dr.Cells(dgtTurmas.Index).ToolTipText = LinhaAnalitica.DaDescricaoTurmas
                Dr.Cells(dgtDisciplinas.Index).Value = "(" & LinhaAnalitica.ListaDisciplinasSel.Count & ") Disciplina(s)"
                Dr.Cells(dgtDisciplinas.Index).ToolTipText = LinhaAnalitica.DaDescricaoDisciplinas
                Dr.Cells(dgtNAlunos.Index).Value = LinhaAnalitica.NumAlunos
                Dr.Cells(dgtCusto.Index).Value = LinhaAnalitica.Custo.ToString("0.000")
                CalculaTotais()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Walks the event's invocation list and removes each handler. Once the last one is removed,
    ''' the hidden SelecionouDadosEvent field becomes Nothing, so a second call finds nothing to do.
    ''' </summary>
    Private Sub DisposeHandlers()
        If Not SelecionouDadosEvent Is Nothing Then
            Dim ListaInvocacao = SelecionouDadosEvent.GetInvocationList
            For Each handler In ListaInvocacao
                RemoveHandler Me.SelecionouDados, DirectCast(handler, SelecionouDadosEventHandler)
            Next
        End If
    End Sub

    Private Sub J_SelLancamentoAnalitico_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        DisposeHandlers()
    End Sub

    ''' <summary>
    ''' Requires a numeric value above zero and exactly one working line. For example, "0" fails the
    ''' second test, "abc" fails the first, and two lines fail the last.
    ''' </summary>
    Private Function DadosValidosParaSaldosIniciais(DadosAnalitica As DTOAnalitica) As Boolean
        If Not IsNumeric(TxtValor.Text) Then
            MyMsg.W("O Valor deve ser superior ou igual a zero")
            Return False
        ElseIf CDbl(TxtValor.Text) <= 0 Then
            MyMsg.W("O Valor deve ser superior ou igual a zero")
            Return False
        ElseIf LinhasAnalitica.Count = 0 Then
            MyMsg.W("Deve indicar um centro de custos")
            Return False
        ElseIf LinhasAnalitica.Count > 1 Then
            MyMsg.W("Só pode introduzir um centro de custos de cada vez")
            Return False
        End If

        Return True
    End Function

    Private Sub CriaLancamentoTipo()
        If IsNothing(DadosAnalitica) Then Exit Sub
        Dim Temdados = DadosAnalitica.GetLinhasInfoAnalitica.Any

    End Sub

    ''' <summary>
    ''' Reacts only to the checkbox column. Unticking a level-1 account removes every working line
    ''' whose level-5 code starts with that account code. Ticking adds no line: it only makes that
    ''' account's level-5 accounts appear in the account grid.
    ''' </summary>
    Private Sub DGNivel1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGNivel1.CellContentClick

        If e.RowIndex < 0 OrElse e.ColumnIndex <> dgChkNivel1.Index Then Exit Sub
        HouveAlteracoes = True
        Dim Dr As DataGridViewRow = DGNivel1.Rows(e.RowIndex)
        Dim N1 As DTOPlanoAnalitico = TryCast(Dr.Tag, DTOPlanoAnalitico)
        Dim Chk As Boolean = CBool(Dr.Cells(dgChkNivel1.Index).Value)
        If Chk = False Then LinhasAnalitica.RemoveAll(Function(x) x.CodNivel5.StartsWith(N1.Conta) = True)
        PreencheGridEscolhaContas(FiltraContas)
    End Sub

    Private Function GetLinhasSelecionadasNivel1() As List(Of DTOPlanoAnalitico)
        Dim Lst As List(Of DTOPlanoAnalitico) = New List(Of DTOPlanoAnalitico)
        For Each Dr As DataGridViewRow In DGNivel1.Rows
            ' The implicit conversion turns an empty cell into False.
            Dim Sel As Boolean = Dr.Cells(dgChkNivel1.Index).Value
            If Sel Then Lst.Add(TryCast(Dr.Tag, DTOPlanoAnalitico))
        Next
        Return Lst
    End Function

    ''' <summary>
    ''' Keeps the level-5 accounts that begin with a ticked level-1 code, then those of the combo's
    ''' cost type, then those matching the search text. The account code is compared against the
    ''' upper-cased text as it stands, while the level names are upper-cased first.
    ''' </summary>
    Private Function FiltraContas() As List(Of DTOPlanoAnalitico)
        Dim Seleciona = GetLinhasSelecionadasNivel1()
        Dim ListaC1 = (From x In Seleciona Select x.Conta).ToList
        Dim Lista = ListaDados.FindAll(Function(x) x.Grau = 5 AndAlso ListaC1.Any(Function(y) x.Conta.StartsWith(y)))
        Dim Expr As String = txtProcurarConta.Text.ToUpper
        If cmbTipoCusto.SelectedItem IsNot Nothing Then Lista = Lista.FindAll(Function(x) CInt(x.Tipo.TipoCusto) = CInt(cmbTipoCusto.SelectedValue))
        Lista = Lista.FindAll(Function(x) x.Conta.Contains(Expr) OrElse x.PrimeiroNivel.ToUpper.Contains(Expr) OrElse x.SegundoNivel.ToUpper.Contains(Expr) OrElse
                              x.TerceiroNivel.ToUpper.Contains(Expr) OrElse x.QuartoNivel.ToUpper.Contains(Expr) OrElse x.QuintoNivel.ToUpper.Contains(Expr))

        Return Lista
    End Function

    ''' <summary>
    ''' Rebuilds the account grid and ticks the accounts that already have a working line. Passing
    ''' the ticked accounts on means existing lines are kept and none are added twice.
    ''' </summary>
    Private Sub PreencheGridEscolhaContas(Lista As List(Of DTOPlanoAnalitico))

        DGEscolherContas.Rows.Clear()
        For Each item In Lista
            Dim ContaPA = item.Conta
            Dim Existe As Boolean = False
            If LinhasAnalitica.Exists(Function(x) x.CodNivel5 = ContaPA) Then Existe = True
            DGEscolherContas.Rows.Add(Existe, item.PrimeiroNivel, item.SegundoNivel, item.TerceiroNivel, item.QuartoNivel, item.QuintoNivel, item.Conta, "")
            DGEscolherContas.LastRow.Tag = item
        Next
        PreencheTabelaContaFinais(GetContasSelecionadas)
    End Sub

    Private Function GetContasSelecionadas() As List(Of DTOPlanoAnalitico)
        Dim Lst As List(Of DTOPlanoAnalitico) = New List(Of DTOPlanoAnalitico)
        For Each Dr As DataGridViewRow In DGEscolherContas.Rows
            Dim Sel As Boolean = CBool(Dr.Cells(dgChkContaSel.Index).Value)
            If Sel Then Lst.Add(TryCast(Dr.Tag, DTOPlanoAnalitico))
        Next
        Return Lst
    End Function


    ''' <summary>
    ''' The values must follow the grid's column order. Both edit-icon columns use _IconeEditar,
    ''' which PopulateForm loads before any row is added. The Tag links the row to its working line
    ''' for the cost updates and the callbacks.
    ''' </summary>
    Private Sub AddRowContaAnalitica(Linha As DTOAnalitica.Linha)
        Dim Turmas As String = "(" & Linha.ListaTurmasSel.Count & ") Turma(s)"
        Dim Disciplinas As String = "(" & Linha.ListaDisciplinasSel.Count & ") Disciplina(s)"

        DGAnalitica.Rows.Add(Linha.Nivel1, Linha.Nivel2, Linha.Nivel3, Linha.Nivel4, Linha.Nivel5,
                Linha.CodNivel5, Linha.ContaRefletida, Turmas, _IconeEditar, Disciplinas, _IconeEditar, Linha.NumAlunos)
        Dim Dr As DataGridViewRow = DGAnalitica.LastRow
        Dr.Cells(dgtTurmas.Index).ToolTipText = Linha.DaDescricaoTurmas
        Dr.Cells(dgtDisciplinas.Index).ToolTipText = Linha.DaDescricaoDisciplinas
        Dr.Cells(dgtCusto.Index).Value = Linha.Custo.ToString("0.0000")
        Dr.Cells(dgtHoras.Index).Value = Linha.Horas.ToString("0.00")
        Dr.Tag = Linha
    End Sub

    ''' <summary>
    ''' Redraws DGAnalitica from the working list. Then, for each selected account without a line,
    ''' it builds a new line from that account's ancestors and appends it to both the list and the
    ''' grid.
    ''' </summary>
    Private Sub PreencheTabelaContaFinais(Lista As List(Of DTOPlanoAnalitico))

        DGAnalitica.Rows.Clear()
        For Each item In LinhasAnalitica
            AddRowContaAnalitica(item)
        Next

        If Lista.Count = 0 Then
            CalculaTotais()
            Exit Sub
        End If

        Dim Nivel5 = (From x In Lista Select x.Conta).ToList
        ' Ancestors are accounts of level 4 or lower whose code is a prefix of some selected
        ' account. For example, codes "A", "AB" and "ABC" are ancestors of "ABCDE".
        Dim Lista5 = ListaDados.FindAll(Function(x) x.Grau <= 4 AndAlso Nivel5.Any(Function(y) y.StartsWith(x.Conta)))
        Dim Lista1 = Lista5.FindAll(Function(x) x.Grau = 1)
        Dim Lista2 = Lista5.FindAll(Function(x) x.Grau = 2)
        Dim Lista3 = Lista5.FindAll(Function(x) x.Grau = 3)
        Dim Lista4 = Lista5.FindAll(Function(x) x.Grau = 4)

        For Each conta In Lista
            Dim ContaDaLista = conta.Conta
            Dim LinhasAdic = LinhasAnalitica.Find(Function(x) x.CodNivel5 = ContaDaLista)
            If LinhasAdic Is Nothing Then
                ' Level-4 ancestors supply the student count and the class/subject lists through
                ' their Tipo.
                Dim Nivel5PI = Lista4.FindAll(Function(x) x.Grau = 4 AndAlso x.Conta.StartsWith(Mid(ContaDaLista, 1, x.Conta.Length)))

                ' Find keeps the first matching ancestor at each level. A missing level gives an
                ' empty code.
                Dim Nivel1PI = Lista1.Find(Function(x) x.Conta.StartsWith(Mid(ContaDaLista, 1, x.Conta.Length)))
                Dim Nivel2PI = Lista2.Find(Function(x) x.Conta.StartsWith(Mid(ContaDaLista, 1, x.Conta.Length)))
                Dim Nivel3PI = Lista3.Find(Function(x) x.Conta.StartsWith(Mid(ContaDaLista, 1, x.Conta.Length)))
                Dim Nivel4PI = Lista4.Find(Function(x) x.Conta.StartsWith(Mid(ContaDaLista, 1, x.Conta.Length)))
                Dim Na1 = If(Nivel1PI Is Nothing, "", Nivel1PI.Conta)
                Dim Na2 = If(Nivel2PI Is Nothing, "", Nivel2PI.Conta)
                Dim Na3 = If(Nivel3PI Is Nothing, "", Nivel3PI.Conta)
                Dim Na4 = If(Nivel4PI Is Nothing, "", Nivel4PI.Conta)

                Dim NAluno As Integer = Nivel5PI.Sum(Function(x) x.Tipo.NumAlunos)
                ' For accounts whose code starts with "99", the account's own student count
                ' replaces the sum from the ancestors.
                If conta.Conta.StartsWith("99") Then NAluno = conta.Tipo.NumAlunos

                Dim Dados = Nivel5PI.SelectMany(Function(x) x.Tipo.LstTurmasDisciplinas).ToList
                Dim QtnTurmas As String = "(" & Dados.Count & ") Turma(s)"
                Dim Disciplinas As List(Of DTODisciplina) = Dados.SelectMany(Function(x) x.LstDisciplinhas).ToList
                Dim QtnDisciplinas As String = "(" & Disciplinas.Count & ") Disciplina(s)"
                LinhasAdic = New DTOAnalitica.Linha(conta.PrimeiroNivel, Na1, conta.SegundoNivel, Na2, conta.TerceiroNivel,
                                     Na3, conta.QuartoNivel, Na4, conta.QuintoNivel, conta.Conta, conta.Conta, NAluno)
                LinhasAdic.ContaRefletida = conta.ContaRefletida
                LinhasAdic.IdNivel = conta.Tipo.IdNivelEnsino
                LinhasAdic.IdEscola = conta.Tipo.IdEscola
                LinhasAdic.TipoEnsino = conta.Tipo.TipoEnsino
                ' TodasDisciplinas gets its own List, so removing selected disciplines later does
                ' not shrink it.
                LinhasAdic.TodasDisciplinas = New List(Of DTODisciplina)(Disciplinas)
                LinhasAdic.ListaDisciplinasSel = Disciplinas
                LinhasAdic.ListaTurmasSel = Dados.Select(Function(x) x.Turma).ToList
                ' Each new line carries the full entry value. Its share is set afterwards by
                ' AtualizaCustoLinha.
                LinhasAdic.Valor = DadosAnalitica.Valor
                LinhasAdic.NumAlunos = NAluno
                If NumRegistosIniciais = 1 And MostrarColunaHoras Then LinhasAdic.Horas = NumHorasIniciais
                LinhasAnalitica.Add(LinhasAdic)
                AddRowContaAnalitica(LinhasAdic)
            End If
        Next
        CalculaTotais()

    End Sub

    ''' <summary>
    ''' Reacts only to the checkbox column. Unticking removes that account's working line. Ticking
    ''' lets PreencheTabelaContaFinais create the line from the ticked rows.
    ''' </summary>
    Private Sub DGEscolherContas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGEscolherContas.CellContentClick

        If e.RowIndex < 0 OrElse e.ColumnIndex <> dgChkContaSel.Index Then Exit Sub
        HouveAlteracoes = True
        Dim Dr As DataGridViewRow = DGEscolherContas.Rows(e.RowIndex)
        Dim Info As DTOPlanoAnalitico = TryCast(Dr.Tag, DTOPlanoAnalitico)
        Dim Chk As Boolean = CBool(Dr.Cells(dgChkContaSel.Index).Value)
        If Chk = False Then LinhasAnalitica.RemoveAll(Function(x) x.CodNivel5 = Info.Conta)
        Dim contas = GetContasSelecionadas()
        PreencheTabelaContaFinais(contas)

    End Sub

    ''' <summary>
    ''' The search is applied only when Enter is pressed, not on every keystroke.
    ''' </summary>
    Private Sub txtProcurarConta_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtProcurarConta.EnterKeyDown
        PreencheGridEscolhaContas(FiltraContas)
    End Sub

    Private Sub DGAnalitica_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAnalitica.CellContentClick

        If e.RowIndex < 0 OrElse TryCast(DGAnalitica.Rows(e.RowIndex).Tag, DTOAnalitica.Linha) Is Nothing Then Exit Sub
        Dim TurmaCol As Boolean = e.ColumnIndex = dgImgTurmas.Index Or e.ColumnIndex = dgtTurmas.Index
        Dim DisciplinaCol As Boolean = e.ColumnIndex = dgImgDisciplinas.Index Or e.ColumnIndex = dgtDisciplinas.Index
        Dim IndexCol = e.ColumnIndex
        Dim HorasCol = dgtHoras.Index

    End Sub

    ''' <summary>
    ''' Reads the lines from the grid rows in display order, not from LinhasAnalitica.
    ''' </summary>
    Public Function GetLinhasAnalitica() As List(Of DTOAnalitica.Linha)
        Dim Lst As List(Of DTOAnalitica.Linha) = New List(Of DTOAnalitica.Linha)
        For Each Dr As DataGridViewRow In DGAnalitica.Rows
            Lst.Add(TryCast(Dr.Tag, DTOAnalitica.Linha))
        Next
        Return Lst
    End Function

    ''' <summary>
    ''' The grid is hidden during the bulk update. Unticking removes the working lines of every
    ''' account currently shown, and then the result grid is rebuilt from whatever remains ticked.
    ''' </summary>
    Private Sub chkSelTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelTodos.CheckedChanged

        DGEscolherContas.Visible = False
        For Each Dr As DataGridViewRow In DGEscolherContas.Rows
            Dr.Cells(dgChkContaSel.Index).Value = chkSelTodos.Checked
            Dim Info As DTOPlanoAnalitico = TryCast(Dr.Tag, DTOPlanoAnalitico)
            Dim Chk As Boolean = CBool(Dr.Cells(dgChkContaSel.Index).Value)
            If Chk = False Then LinhasAnalitica.RemoveAll(Function(x) x.CodNivel5 = Info.Conta)
        Next
        DGEscolherContas.Visible = True
        Dim Lst = GetContasSelecionadas()
        PreencheTabelaContaFinais(Lst)

    End Sub

    ''' <summary>
    ''' The focus test keeps the programmatic selection in PreencheComboTipoCusto from triggering a
    ''' rebuild.
    ''' </summary>
    Private Sub cmbTipoCusto_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTipoCusto.SelectedValueChanged
        If cmbTipoCusto.Focused Then PreencheGridEscolhaContas(FiltraContas)
    End Sub

    Private Sub PreencheComboTipoCusto(TipoCustoPorDefeito As ContabilidadeAnaliticaService.TipoCusto)

        Dim Lista5 = ListaDados.FindAll(Function(x) x.Grau = 5)
        Dim AgruparPorCustos = Lista5.GroupBy(Function(x) x.QuintoNivel)
        Dim Lista As List(Of DTOPlanoAnalitico) = (From y In AgruparPorCustos Select y.First).ToList

        Dim Dt As DataTable = New DataTable
        Dt.Columns.Add("ID", GetType(Integer))
        Dt.Columns.Add("Descricao", GetType(String))
        Dt.AcceptChanges()

        For Each item In Lista
            Dt.Rows.Add(CInt(item.Tipo.TipoCusto), item.QuintoNivel)
        Next
        Dt.AcceptChanges()

        cmbTipoCusto.DataSource = Dt
        cmbTipoCusto.DisplayMember = "Descricao"
        cmbTipoCusto.ValueMember = "ID"

        If TipoCustoPorDefeito <> ContabilidadeAnaliticaService.TipoCusto.TodosCustos Then
            cmbTipoCusto.SelectedValue = CInt(TipoCustoPorDefeito)
        Else
            cmbTipoCusto.SelectedValue = CInt(ContabilidadeAnaliticaService.TipoCusto.POC)
        End If
    End Sub


    ''' <summary>
    ''' Sends the entry, with its lines replaced only when the flag is True, together with whether
    ''' anything changed.
    ''' </summary>
    Public Event SelecionouDados(DadosAnalitica As DTOAnalitica, HouveAlteracoes As Boolean)

End Class
