' Lets the user assign an accounting entry to analytic cost centres through five cascading levels
' of checkbox grids, and shows the resulting lines with their classes, subjects, student counts
' and shares of the entry's value. PopulateForm works out the economic year from the entry date,
' loads the five level lists for that year and starts a cascade: each PreencheNivelN rebuilds one
' grid from the codes ticked in the grid above, then calls the next, and the last step calls
' PreencheTabela. On the first pass the ticks come from the entry's existing lines; after that,
' the ticked parents decide them. Costs are shared out in proportion to student counts. BtEscolher
' raises SelecionouDados with the entry and the change flag.
Imports System.Drawing
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports ContabilidadeDAL.DAL
Imports ContabilidadeDAL.DALDTOs
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.Domain
Imports System.Collections.Generic
Imports MilaLia.Core
Imports ContabilidadeDAL.DAL.ContabilidadeAnaliticaService.TipoEnsino

Public Class JSelLancamentoAnalitico
    Inherits MilaLia.Core.Web.FormBase

    Dim edit As Boolean
    Dim nomeactual As String = ""
    Dim dirtyWarning As New WarningOnDirty
    Dim ServAnalitica As New ContabilidadeAnaliticaService
    Dim ServEnsino As New EnsinoService
    ''' <summary>
    ''' Cost-centre entries for each of the five levels, loaded for AnoEconomico. A child belongs to
    ''' a parent when the child's CodigoConta starts with the parent's code.
    ''' </summary>
    Dim DadosNivel1 As List(Of ContabilidadeAnaliticaService.InfoNivel)
    Dim DadosNivel2 As List(Of ContabilidadeAnaliticaService.InfoNivel)
    Dim DadosNivel3 As List(Of ContabilidadeAnaliticaService.InfoNivel)
    Dim DadosNivel4 As List(Of ContabilidadeAnaliticaService.InfoNivel)
    Dim DadosNivel5 As List(Of ContabilidadeAnaliticaService.InfoNivel)
    ''' <summary>
    ''' Lines shown in DGAnalitica. They start as the entry's existing lines, and PreencheTabela
    ''' keeps them in step with the ticked level-5 codes.
    ''' </summary>
    Dim ListaDados As List(Of DTOAnalitica.Linha)
    Dim DadosAnalitica As DTOAnalitica
    Dim DadosTurmasDisciplinas As DTOTurmasDisciplinas
    Dim ServTurmasDisc As New TurmasDisciplinasService(True)
    ''' <summary>
    ''' Stays False for the whole first cascade run from PopulateForm, so that each grid is ticked
    ''' from the lines already assigned. After that, ticks come from the parent selection instead.
    ''' </summary>
    Dim SelInicial As Boolean = False
    ''' <summary>
    ''' Year that starts the economic/school year the entry falls in. It is used to load the level
    ''' lists and the class data, and to build the missing-centres message.
    ''' </summary>
    Dim AnoEconomico As Integer = 0
    ''' <summary>
    ''' Sent out with SelecionouDados. Every tick in a level grid sets it to True, and the class and
    ''' subject pickers overwrite it with the flag they pass in.
    ''' </summary>
    Dim HouveAlteracoes As Boolean = False

    ''' <summary>
    ''' Raised from BtEscolher_Click with the entry passed to PopulateForm and the current
    ''' HouveAlteracoes value.
    ''' </summary>
    Public Event SelecionouDados(ByVal DadosAnalitica As DTOAnalitica, ByVal HouveAlteracoes As Boolean)

    ''' <summary>
    ''' Entry point that fills the whole form from one entry. Tipo narrows the level-5 centres to
    ''' one cost type; the default Custos keeps them all. The level lists and class data must be
    ''' loaded before PreencheNivel1 runs, because the cascade reads them.
    ''' </summary>
    Public Sub PopulateForm(ByVal DadosAnalitica As DTOAnalitica, Optional ByVal Tipo As ContabilidadeAnaliticaService.TipoCusto = ContabilidadeAnaliticaService.TipoCusto.Custos)

        ' Dirty warnings are turned off while the grids and text boxes are filled in code, and
        ' turned back on after the text fields are set.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me.DadosAnalitica = DadosAnalitica
        ListaDados = New List(Of DTOAnalitica.Linha)

        'O ano económico é calculado de acordo com o mês da Data do Lançamento. Menor que 9 (Setembro)
        'ano económico é o ano anterior à data, maior que 9 o ano é igual ao da data.
        Select Case DadosAnalitica.Data.Month
            ' The economic year starts in September. Months 9 to 12 of year Y give Y, and months 1
            ' to 8 give Y - 1. For example, month 3 of year Y belongs to economic year Y - 1.
            Case 9, 10, 11, 12
                AnoEconomico = DadosAnalitica.Data.Year
                Exit Select
            Case Else
                AnoEconomico = DadosAnalitica.Data.Year - 1
        End Select

        ' Loads all five level lists by reference for the economic year, limited by which teaching
        ' types Utils reports as active.
        ServAnalitica.CarregaDadosNiveis(AnoEconomico, DadosNivel1, DadosNivel2, DadosNivel3, DadosNivel4, DadosNivel5, Utils.TemRegular, Utils.TemProfissional, Utils.TemEfa, Utils.TemRecorrente)

        lblSemContas.Text = ""
        ' If any level has no centres for the year, the label shows the school year as
        ' AnoEconomico/AnoEconomico+1. The form still goes on filling with whatever was loaded.
        If DadosNivel1.Count = 0 Or DadosNivel2.Count = 0 Or DadosNivel3.Count = 0 Or DadosNivel4.Count = 0 Or DadosNivel5.Count = 0 Then
            lblSemContas.Text = "Alguns centro de custos não estão definidos para o Ano Letivo " & AnoEconomico & "/" & (AnoEconomico + 1)
        End If

        ' Custos does nothing here. Any other type keeps only the level-5 centres whose
        ' CodTipoCusto equals Tipo, so the level-5 grid and PreencheTabela only see those.
        Select Case Tipo
            Case ContabilidadeAnaliticaService.TipoCusto.Custos
            Case Else
                DadosNivel5 = DadosNivel5.FindAll(Function(x) x.CodTipoCusto = Tipo)
        End Select


        ' Class, subject and student data for the year. PreencheTabela and EscolheuTurmas later
        ' query it per school, level and teaching type.
        DadosTurmasDisciplinas = ServTurmasDisc.GetDisciplinasTurmasAlunos(AnoEconomico, Utils.TemRegular, Utils.TemProfissional, Utils.TemRecorrente, Utils.TemEfa, True)

        PreencheListaDados()

        PreencheNivel1()

        ' Set only after the whole cascade has returned. Every later refill of a level grid then
        ' ticks first children instead of existing assignments.
        SelInicial = True

        TxtContaPOC.Text = DadosAnalitica.Conta
        ' A date of 1900-01-01 is shown as an empty field; any other date is shown as
        ' day-month-year.
        TxtData.Text = If(DadosAnalitica.Data = New Date(1900, 1, 1), "", DadosAnalitica.Data.ToString("dd-MM-yyyy"))
        TxtDescricao.Text = DadosAnalitica.Descricao
        TxtValor.Text = DadosAnalitica.Valor.ToString("F")

        dirtyWarning.SetWarningsToEnableTo(True)

        ' The account panel, the totals panel and the cost column are shown only when the entry
        ' has a positive IdLancamentoPOC.
        PnlConta.Visible = DadosAnalitica.IdLancamentoPOC > 0
        PnlTotal.Visible = DadosAnalitica.IdLancamentoPOC > 0
        dgtCusto.Visible = DadosAnalitica.IdLancamentoPOC > 0

    End Sub

    ''' <summary>
    ''' Reloads the working list from the entry, which drops any lines built in earlier passes.
    ''' </summary>
    Private Sub PreencheListaDados()
        ListaDados = DadosAnalitica.GetLinhasInfoAnalitica
    End Sub

    ''' <summary>
    ''' Applies the form style and registers BtEscolher as the control that reflects the dirty
    ''' state, then hooks the form's controls to that tracking.
    ''' </summary>
    Private Sub JSelLancamentoAnalitico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Styler.ForceApply(Me)

        dirtyWarning.SetWarningControl(BtEscolher)  ' Recebe qual é o warning control
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    ''' <summary>
    ''' The form is closed and disposed before the event is raised. Handlers get DadosAnalitica as
    ''' PreencheTabela and the pickers left it.
    ''' </summary>
    Private Sub BtEscolher_Click(sender As Object, e As EventArgs) Handles BtEscolher.Click
        Close()
        Dispose()
        RaiseEvent SelecionouDados(DadosAnalitica, HouveAlteracoes)
    End Sub

    ''' <summary>
    ''' Lists every level-1 centre, each row tagged with its InfoNivel, then starts the cascade down
    ''' through levels 2 to 5 and the table.
    ''' </summary>
    Sub PreencheNivel1()
        DGNivel1.Rows.Clear()

        For Each R In DadosNivel1
            DGNivel1.Rows.Add(New Object() {False, R.CodigoConta & " » " & R.Descricao})
            DGNivel1.LastRow.Tag = R
        Next

        PreencheNivel2()
    End Sub

    ''' <summary>
    ''' Rebuilds the level-2 grid with only the children of the ticked level-1 codes. Rows are
    ''' grouped by parent and added unticked, so any earlier level-2 ticks are lost.
    ''' </summary>
    Private Sub PreencheNivel2()
        Dim ListaCodNivel1 As List(Of String) = DevCodigosSelecNivel(1, DGNivel1)

        DGNivel2.Rows.Clear()

        ' W counts parent groups, not rows. Every second parent group gets grey rows, which makes
        ' the grouping visible.
        Dim W As Integer = 0

        For Each C In ListaCodNivel1
            If C IsNot Nothing Then
                ' A child is matched by code prefix. For example, with parent "91", the children
                ' "911" and "912" are both kept.
                Dim filtro As List(Of ContabilidadeAnaliticaService.InfoNivel) = DadosNivel2.FindAll(Function(x) x.CodigoConta.StartsWith(C))

                For Each R In filtro

                    DGNivel2.Rows.Add(New Object() {False, R.CodigoConta & " » " & R.Descricao})
                    DGNivel2.LastRow.Tag = R
                    DGNivel2.LastRow.Cells(1).ToolTipText = R.CodigoConta & " » " & R.Descricao

                    ' With parents A and B ticked, A's children (W = 0) keep the default colours
                    ' and B's children (W = 1) are drawn grey.
                    If W Mod 2 <> 0 Then
                        DGNivel2.LastRow.DefaultCellStyle.BackColor = Color.WhiteSmoke
                        DGNivel2.LastRow.DefaultCellStyle.ForeColor = Color.Gray
                    End If

                Next
                W += 1
            End If
        Next

        ' After the first load, rebuilding a level ticks the first child of each ticked parent, so
        ' the cascade below always has a default selection.
        If SelInicial Then
            SelecionaCodigosDG(ListaCodNivel1, DGNivel2)
        End If

        PreencheNivel3()
    End Sub

    ''' <summary>
    ''' Same steps as PreencheNivel2, one level down: children of the ticked level-2 codes, grey
    ''' banding per parent group, then default ticks and the next level.
    ''' </summary>
    Private Sub PreencheNivel3()
        Dim ListaCodNivel2 As List(Of String) = DevCodigosSelecNivel(2, DGNivel2)

        DGNivel3.Rows.Clear()

        Dim W As Integer = 0

        For Each C In ListaCodNivel2
            If C IsNot Nothing Then
                Dim filtro As List(Of ContabilidadeAnaliticaService.InfoNivel) = DadosNivel3.FindAll(Function(x) x.CodigoConta.StartsWith(C))

                For Each R In filtro

                    DGNivel3.Rows.Add(New Object() {False, R.CodigoConta & " » " & R.Descricao})
                    DGNivel3.LastRow.Tag = R
                    DGNivel3.LastRow.Cells(1).ToolTipText = R.CodigoConta & " » " & R.Descricao

                    If W Mod 2 <> 0 Then
                        DGNivel3.LastRow.DefaultCellStyle.BackColor = Color.WhiteSmoke
                        DGNivel3.LastRow.DefaultCellStyle.ForeColor = Color.Gray
                    End If

                Next
                W += 1
            End If
        Next

        If SelInicial Then
            SelecionaCodigosDG(ListaCodNivel2, DGNivel3)
        End If

        PreencheNivel4()
    End Sub

    ''' <summary>
    ''' Same steps again for level 4, filtered by the ticked level-3 codes, and then on to level 5.
    ''' </summary>
    Private Sub PreencheNivel4()
        Dim ListaCodNivel3 As List(Of String) = DevCodigosSelecNivel(3, DGNivel3)

        DGNivel4.Rows.Clear()

        Dim W As Integer = 0

        For Each C In ListaCodNivel3
            If C IsNot Nothing Then
                Dim filtro As List(Of ContabilidadeAnaliticaService.InfoNivel) = DadosNivel4.FindAll(Function(x) x.CodigoConta.StartsWith(C))

                For Each R In filtro

                    DGNivel4.Rows.Add(New Object() {False, R.CodigoConta & " » " & R.Descricao})
                    DGNivel4.LastRow.Tag = R
                    DGNivel4.LastRow.Cells(1).ToolTipText = R.CodigoConta & " » " & R.Descricao

                    If W Mod 2 <> 0 Then
                        DGNivel4.LastRow.DefaultCellStyle.BackColor = Color.WhiteSmoke
                        DGNivel4.LastRow.DefaultCellStyle.ForeColor = Color.Gray
                    End If

                Next
                W += 1
            End If
        Next

        If SelInicial Then
            SelecionaCodigosDG(ListaCodNivel3, DGNivel4)
        End If

        PreencheNivel5()
    End Sub

    ''' <summary>
    ''' Same steps for level 5, filtered by the ticked level-4 codes. Its default ticks use the
    ''' level-5 rule and it ends by rebuilding the results table.
    ''' </summary>
    Private Sub PreencheNivel5()
        Dim ListaCodNivel4 As List(Of String) = DevCodigosSelecNivel(4, DGNivel4)

        DGNivel5.Rows.Clear()

        Dim W As Integer = 0

        For Each C In ListaCodNivel4
            If C IsNot Nothing Then
                Dim filtro As List(Of ContabilidadeAnaliticaService.InfoNivel) = DadosNivel5.FindAll(Function(x) x.CodigoConta.StartsWith(C))

                For Each R In filtro

                    DGNivel5.Rows.Add(New Object() {False, R.CodigoConta & " » " & R.Descricao})
                    DGNivel5.LastRow.Tag = R
                    DGNivel5.LastRow.Cells(1).ToolTipText = R.CodigoConta & " » " & R.Descricao

                    If W Mod 2 <> 0 Then
                        DGNivel5.LastRow.DefaultCellStyle.BackColor = Color.WhiteSmoke
                        DGNivel5.LastRow.DefaultCellStyle.ForeColor = Color.Gray
                    End If

                Next
                W += 1
            End If
        Next

        ' Level 5 uses its own ticking rule, which also checks each row's description against one
        ' cost type.
        If SelInicial Then
            SelecionaCodigosDGNivel5(ListaCodNivel4)
        End If

        PreencheTabela()
    End Sub

    ''' <summary>
    ''' Ticks every row whose code equals that level's code on any of the entry's existing lines.
    ''' For example, at level 3 a row "9112" is ticked if some line has CodNivel3 = "9112". Rows are
    ''' only ever ticked here, never unticked.
    ''' </summary>
    Private Sub SelecionaJaAtribuidos(ByVal Nivel As Integer, ByVal DGNivel As DataGridView)
        Dim ListaInfoNivel As List(Of DTOAnalitica.Linha) = DadosAnalitica.GetLinhasInfoAnalitica

        For I As Integer = 0 To DGNivel.Rows.Count - 1
            Dim R As DataGridViewRow = DGNivel.Rows(I)
            Dim DadosNivel As ContabilidadeAnaliticaService.InfoNivel = TryCast(R.Tag, ContabilidadeAnaliticaService.InfoNivel)
            Dim ContaAnalitica As String = DadosNivel.CodigoConta

            Select Case Nivel
                Case 1

                    If ListaInfoNivel.Exists(Function(x) x.CodNivel1 = ContaAnalitica) Then
                        R.Cells(0).Value = True
                    End If

                Case 2

                    If ListaInfoNivel.Exists(Function(x) x.CodNivel2 = ContaAnalitica) Then
                        R.Cells(0).Value = True
                    End If

                Case 3

                    If ListaInfoNivel.Exists(Function(x) x.CodNivel3 = ContaAnalitica) Then
                        R.Cells(0).Value = True
                    End If

                Case 4

                    If ListaInfoNivel.Exists(Function(x) x.CodNivel4 = ContaAnalitica) Then
                        R.Cells(0).Value = True
                    End If

                Case 5

                    If ListaInfoNivel.Exists(Function(x) x.CodNivel5 = ContaAnalitica) Then
                        R.Cells(0).Value = True
                    End If

            End Select

        Next

    End Sub

    ''' <summary>
    ''' Returns the codes of the ticked rows in grid order, and is the only way each level reads its
    ''' parent's selection. On the first pass it ticks existing assignments first, so the codes
    ''' returned already reflect the saved entry.
    ''' </summary>
    Private Function DevCodigosSelecNivel(ByVal Nivel As Integer, ByVal DGrid As DataGridView) As List(Of String)

        If SelInicial = False Then
            SelecionaJaAtribuidos(Nivel, DGrid)
        End If

        Dim LDados As New List(Of String)

        For I As Integer = 0 To DGrid.Rows.Count - 1
            Dim R As DataGridViewRow = DGrid.Rows(I)
            Dim Dados As ContabilidadeAnaliticaService.InfoNivel = TryCast(R.Tag, ContabilidadeAnaliticaService.InfoNivel)
            Dim CodigoConta As String = Dados.CodigoConta

            ' CBool of the checkbox cell value decides whether the code is taken; rows left as
            ' False are skipped.
            If CBool(R.Cells(0).Value) Then
                LDados.Add(CodigoConta)
            End If

        Next

        Return LDados
    End Function

    ''' <summary>
    ''' Sums the student-count column over all result rows.
    ''' </summary>
    Private Function GetTotalAlunos() As Integer
        Dim NumAlunos As Integer = 0
        For i As Integer = 0 To DGAnalitica.Rows.Count - 1
            Dim R As DataGridViewRow = DGAnalitica.Rows(i)
            NumAlunos += CInt(R.Cells(dgtNAlunos.Index).Value)
        Next

        Return NumAlunos
    End Function

    ''' <summary>
    ''' Shares the entry's value across rows in proportion to their students, and writes each share
    ''' to both the cell and the row's line object.
    ''' </summary>
    Private Sub AtualizaCustoLinha()
        Dim NumAlunos As Integer = GetTotalAlunos()
        Dim CustoAluno As Double = 0

        ' With zero students in total, the per-student cost stays 0, so every row gets cost 0 and
        ' there is no division by zero.
        If NumAlunos <> 0 Then
            CustoAluno = DadosAnalitica.Valor / NumAlunos
        End If

        For i As Integer = 0 To DGAnalitica.Rows.Count - 1
            Dim R As DataGridViewRow = DGAnalitica.Rows(i)
            ' Example: Valor 100 and rows with 30 and 20 students give 100 / 50 = 2 per student,
            ' so the rows get 60 and 40.
            Dim ValorLinha As Double = CInt(R.Cells(dgtNAlunos.Index).Value) * CustoAluno
            R.Cells(dgtCusto.Index).Value = ValorLinha.ToString("0.0000")
            TryCast(R.Tag, DTOAnalitica.Linha).Custo = ValorLinha
        Next
    End Sub

    ''' <summary>
    ''' Recalculates each row's cost first, then adds up students and costs for the total boxes. It
    ''' must run after any change to student counts.
    ''' </summary>
    Private Sub CalculaTotais()
        Dim NumAlunos As Integer = 0
        Dim CustoTotal As Double = 0

        AtualizaCustoLinha()

        For i As Integer = 0 To DGAnalitica.Rows.Count - 1
            Dim R As DataGridViewRow = DGAnalitica.Rows(i)
            NumAlunos += CInt(R.Cells(dgtNAlunos.Index).Value)
            ' The total adds the cost cells that were just written with four decimals, so it is
            ' the sum of the rounded row values. It is then shown with two decimals.
            CustoTotal += CDbl(R.Cells(dgtCusto.Index).Value)
        Next

        TxtCusto.Text = CustoTotal.ToString("0.00")
        TxtTotalAlunos.Text = NumAlunos.ToString

    End Sub

    ''' <summary>
    ''' Rebuilds the results table from the ticked level-5 codes. Lines for codes still ticked are
    ''' kept with their edited classes and subjects, lines for unticked codes are dropped, and only
    ''' newly ticked codes get fresh lines.
    ''' </summary>
    Private Sub PreencheTabela()


        Dim ListaCodNivel5 As List(Of String) = DevCodigosSelecNivel(5, DGNivel5)

        ' Drops lines whose level-5 code is no longer ticked. Lines that survive keep any class
        ' and subject changes made earlier.
        ListaDados.RemoveAll(Function(x) Not ListaCodNivel5.Contains(x.CodNivel5))

        ' Each ticked level-5 code yields at most one line. The ancestor codes and descriptions
        ' are filled from the first entry at each level whose code is a prefix of the level-5
        ' code.
        For Each C In ListaCodNivel5

            Dim NovoDado As New DTOAnalitica.Linha

            NovoDado.ContaAnalitica = C

            Dim DadoNivel5 As ContabilidadeAnaliticaService.InfoNivel = DadosNivel5.Find(Function(x) x.CodigoConta = C)
            NovoDado.Nivel5 = If(DadoNivel5 Is Nothing, "", DadoNivel5.Descricao)
            NovoDado.CodNivel5 = If(DadoNivel5 Is Nothing, "", DadoNivel5.CodigoConta)

            ' A line with this level-5 code already exists, so the new object is thrown away and
            ' the existing line keeps its selections.
            If ListaDados.Exists(Function(x) x.CodNivel5 = NovoDado.CodNivel5) Then
                Continue For
            End If

            ' Ancestors are matched by prefix. For example, the code "91123" is matched by the
            ' level-4 entry "9112" and the level-1 entry "91". When nothing matches, the code and
            ' description fields are set to "".
            Dim DadoNivel4 As ContabilidadeAnaliticaService.InfoNivel = DadosNivel4.Find(Function(x) C.StartsWith(x.CodigoConta))
            NovoDado.Nivel4 = If(DadoNivel4 Is Nothing, "", DadoNivel4.Descricao)
            NovoDado.CodNivel4 = If(DadoNivel4 Is Nothing, "", DadoNivel4.CodigoConta)

            Dim DadoNivel3 As ContabilidadeAnaliticaService.InfoNivel = DadosNivel3.Find(Function(x) C.StartsWith(x.CodigoConta))
            NovoDado.Nivel3 = If(DadoNivel3 Is Nothing, "", DadoNivel3.Descricao)
            NovoDado.CodNivel3 = If(DadoNivel3 Is Nothing, "", DadoNivel3.CodigoConta)

            Dim DadoNivel2 As ContabilidadeAnaliticaService.InfoNivel = DadosNivel2.Find(Function(x) C.StartsWith(x.CodigoConta))
            NovoDado.Nivel2 = If(DadoNivel2 Is Nothing, "", DadoNivel2.Descricao)
            NovoDado.CodNivel2 = If(DadoNivel2 Is Nothing, "", DadoNivel2.CodigoConta)

            Dim DadoNivel1 As ContabilidadeAnaliticaService.InfoNivel = DadosNivel1.Find(Function(x) C.StartsWith(x.CodigoConta))
            NovoDado.Nivel1 = If(DadoNivel1 Is Nothing, "", DadoNivel1.Descricao)
            NovoDado.CodNivel1 = If(DadoNivel1 Is Nothing, "", DadoNivel1.CodigoConta)

            ' The level-1 code decides which ancestor levels hold the school and education-level
            ' ids, which teaching type is used, and how classes, subjects and students are
            ' fetched. Level-1 codes not listed here get only the codes and descriptions.
            Select Case DadoNivel1.CodigoConta

                ' For "91", the school comes from level 3, the education level from level 2, and
                ' the teaching type from the level-4 description. This is also the only branch
                ' that stores TipoEnsino on the line.
                Case "91"
                    Dim CodigoCntaPOC As String = ""
                    Dim DescricaoCntaPOC As String = ""

                    If Not DadoNivel5 Is Nothing Then
                        CodigoCntaPOC = DadoNivel5.CodTipoCusto
                    End If

                    If Not DadoNivel4 Is Nothing Then
                        DescricaoCntaPOC = DadoNivel4.Descricao
                    End If

                    If Not DadoNivel3 Is Nothing Then
                        NovoDado.IdEscola = DadoNivel3.IdEscola
                    End If

                    If Not DadoNivel2 Is Nothing Then
                        NovoDado.IdNivel = DadoNivel2.IdNivel
                    End If

                    If Not DadoNivel1 Is Nothing Then
                        NovoDado.ContaRefletida = ContabilidadeAnaliticaService.DevContaRefletida(DadoNivel1.CodigoConta, CodigoCntaPOC)
                    End If

                    ' The teaching type is looked up from the level-4 description, or "" when
                    ' there is no level-4 ancestor. It filters the classes fetched for this school
                    ' and level.
                    Dim TipoIndicadoNaPOC As ContabilidadeAnaliticaService.TipoEnsino = DadosTurmasDisciplinas.GetTipoEnsinoDescricao(DescricaoCntaPOC)

                    Dim DadosDT As DTOTurmasDisciplinas = DadosTurmasDisciplinas.GetTurmasDisciplinasAlunos(NovoDado.IdEscola, NovoDado.IdNivel, TipoIndicadoNaPOC, False)

                    NovoDado.ListaDisciplinasSel = DadosDT.ListaDisciplinas
                    NovoDado.ListaTurmasSel = DadosDT.ListaTurmas
                    NovoDado.TodasDisciplinas = DadosDT.ListaDisciplinas.Clone
                    NovoDado.NumAlunos = DadosDT.NumAlunos
                    NovoDado.Valor = DadosAnalitica.Valor

                    NovoDado.TipoEnsino = TipoIndicadoNaPOC
                ' "941" and "942" are handled the same way: the school comes from level 4, the
                ' education level from level 3, and the teaching type is always Apoios.
                Case "941"
                    Dim CodigoCntaPOC As String = ""

                    If Not DadoNivel5 Is Nothing Then
                        CodigoCntaPOC = DadoNivel5.CodTipoCusto
                    End If

                    If Not DadoNivel4 Is Nothing Then
                        NovoDado.IdEscola = DadoNivel4.IdEscola
                    End If

                    If Not DadoNivel3 Is Nothing Then
                        NovoDado.IdNivel = DadoNivel3.IdNivel
                    End If

                    If Not DadoNivel1 Is Nothing Then
                        NovoDado.ContaRefletida = ContabilidadeAnaliticaService.DevContaRefletida(DadoNivel1.CodigoConta, CodigoCntaPOC)
                    End If

                    Dim TipoIndicadoNaPOC As ContabilidadeAnaliticaService.TipoEnsino = ContabilidadeAnaliticaService.TipoEnsino.Apoios

                    Dim DadosDT As DTOTurmasDisciplinas = DadosTurmasDisciplinas.GetTurmasDisciplinasAlunos(NovoDado.IdEscola, NovoDado.IdNivel, TipoIndicadoNaPOC, False)

                    NovoDado.ListaDisciplinasSel = DadosDT.ListaDisciplinas
                    NovoDado.ListaTurmasSel = DadosDT.ListaTurmas
                    NovoDado.TodasDisciplinas = DadosDT.ListaDisciplinas.Clone
                    NovoDado.NumAlunos = DadosDT.NumAlunos
                    NovoDado.Valor = DadosAnalitica.Valor

                Case "942"
                    Dim CodigoCntaPOC As String = ""

                    If Not DadoNivel5 Is Nothing Then
                        CodigoCntaPOC = DadoNivel5.CodTipoCusto
                    End If

                    If Not DadoNivel4 Is Nothing Then
                        NovoDado.IdEscola = DadoNivel4.IdEscola
                    End If

                    If Not DadoNivel3 Is Nothing Then
                        NovoDado.IdNivel = DadoNivel3.IdNivel
                    End If

                    If Not DadoNivel1 Is Nothing Then
                        NovoDado.ContaRefletida = ContabilidadeAnaliticaService.DevContaRefletida(DadoNivel1.CodigoConta, CodigoCntaPOC)
                    End If

                    Dim TipoIndicadoNaPOC As ContabilidadeAnaliticaService.TipoEnsino = ContabilidadeAnaliticaService.TipoEnsino.Apoios

                    Dim DadosDT As DTOTurmasDisciplinas = DadosTurmasDisciplinas.GetTurmasDisciplinasAlunos(NovoDado.IdEscola, NovoDado.IdNivel, TipoIndicadoNaPOC, False)

                    NovoDado.ListaDisciplinasSel = DadosDT.ListaDisciplinas
                    NovoDado.ListaTurmasSel = DadosDT.ListaTurmas
                    NovoDado.TodasDisciplinas = DadosDT.ListaDisciplinas.Clone
                    NovoDado.NumAlunos = DadosDT.NumAlunos
                    NovoDado.Valor = DadosAnalitica.Valor

                ' For "95", no school or level is set. Classes and students are fetched for the
                ' Apoios teaching type only.
                Case "95"
                    Dim CodigoCntaPOC As String = ""

                    If Not DadoNivel5 Is Nothing Then
                        CodigoCntaPOC = DadoNivel5.CodTipoCusto
                    End If

                    If Not DadoNivel1 Is Nothing Then
                        NovoDado.ContaRefletida = ContabilidadeAnaliticaService.DevContaRefletida(DadoNivel1.CodigoConta, CodigoCntaPOC)
                    End If

                    ' Here Apoios is the TipoEnsino member brought into scope by the Imports at
                    ' the top of the file, and this overload takes no school or level.
                    Dim DadosDT As DTOTurmasDisciplinas = DadosTurmasDisciplinas.GetTurmasDisciplinasAlunos(Apoios, False)

                    NovoDado.ListaDisciplinasSel = DadosDT.ListaDisciplinas
                    NovoDado.ListaTurmasSel = DadosDT.ListaTurmas
                    NovoDado.TodasDisciplinas = DadosDT.ListaDisciplinas.Clone
                    NovoDado.NumAlunos = DadosDT.NumAlunos
                    NovoDado.Valor = DadosAnalitica.Valor

                    '92 - Sem Turmas -- Nada a fazer
                Case "96"
                    ' For "96", only the education level is set, taken from level 4. Classes are
                    ' fetched for that level with the Apoios teaching type.
                    Dim CodigoCntaPOC As String = ""

                    If Not DadoNivel5 Is Nothing Then
                        CodigoCntaPOC = DadoNivel5.CodTipoCusto
                    End If

                    If Not DadoNivel4 Is Nothing Then
                        NovoDado.IdNivel = DadoNivel4.IdNivel
                    End If

                    If Not DadoNivel1 Is Nothing Then
                        NovoDado.ContaRefletida = ContabilidadeAnaliticaService.DevContaRefletida(DadoNivel1.CodigoConta, CodigoCntaPOC)
                    End If

                    Dim TipoIndicadoNaPOC As ContabilidadeAnaliticaService.TipoEnsino = ContabilidadeAnaliticaService.TipoEnsino.Apoios

                    Dim DadosDT As DTOTurmasDisciplinas = DadosTurmasDisciplinas.GetTurmasDisciplinasAlunos(NovoDado.IdNivel, TipoIndicadoNaPOC, False)

                    NovoDado.ListaDisciplinasSel = DadosDT.ListaDisciplinas
                    NovoDado.ListaTurmasSel = DadosDT.ListaTurmas
                    NovoDado.TodasDisciplinas = DadosDT.ListaDisciplinas.Clone
                    NovoDado.NumAlunos = DadosDT.NumAlunos
                    NovoDado.Valor = DadosAnalitica.Valor

                ' "99" repeats the "96" rules: the education level comes from level 4, the
                ' teaching type is Apoios, and no school filter is applied.
                Case "99"
                    Dim CodigoCntaPOC As String = ""

                    If Not DadoNivel5 Is Nothing Then
                        CodigoCntaPOC = DadoNivel5.CodTipoCusto
                    End If

                    If Not DadoNivel4 Is Nothing Then
                        NovoDado.IdNivel = DadoNivel4.IdNivel
                    End If

                    If Not DadoNivel1 Is Nothing Then
                        NovoDado.ContaRefletida = ContabilidadeAnaliticaService.DevContaRefletida(DadoNivel1.CodigoConta, CodigoCntaPOC)
                    End If

                    Dim TipoIndicadoNaPOC As ContabilidadeAnaliticaService.TipoEnsino = ContabilidadeAnaliticaService.TipoEnsino.Apoios

                    Dim DadosDT As DTOTurmasDisciplinas = DadosTurmasDisciplinas.GetTurmasDisciplinasAlunos(NovoDado.IdNivel, TipoIndicadoNaPOC, False)

                    NovoDado.ListaDisciplinasSel = DadosDT.ListaDisciplinas
                    NovoDado.ListaTurmasSel = DadosDT.ListaTurmas
                    NovoDado.TodasDisciplinas = DadosDT.ListaDisciplinas.Clone
                    NovoDado.NumAlunos = DadosDT.NumAlunos
                    NovoDado.Valor = DadosAnalitica.Valor

            End Select

            ListaDados.Add(NovoDado)
        Next

        ' The grid is rebuilt from ListaDados in list order, each row tagged with its line so the
        ' pickers and the cost update can reach it.
        DGAnalitica.Rows.Clear()

        Dim IcoExcel As AssemblyResourceHandle = MyResources.GetIcon(MyResourcesIcons.excel)

        ' Totals are recalculated after the rows are added, so costs shown as stored on kept lines
        ' are replaced by the proportional split.
        If ListaDados IsNot Nothing Then
            For Each Lin In ListaDados
                DGAnalitica.Rows.Add(New Object() {Lin.Nivel1, Lin.Nivel2, Lin.Nivel3, Lin.Nivel4, Lin.Nivel5, Lin.ContaAnalitica, Lin.ContaRefletida, "(" & Lin.ListaTurmasSel.Count & ") Turma(s)"})
                With DGAnalitica.LastRow
                    .Cells(dgtDisciplinas.Index).Value = "(" & Lin.ListaDisciplinasSel.Count & ") Disciplina(s)"
                    .Cells(dgtNAlunos.Index).Value = Lin.NumAlunos
                    .Cells(dgtCusto.Index).Value = Lin.Custo.ToString("0.0000")
                    .Tag = Lin

                    .Cells(dgtDisciplinas.Index).ToolTipText = Lin.DaDescricaoDisciplinas
                    .Cells(dgtTurmas.Index).ToolTipText = Lin.DaDescricaoTurmas

                    .Cells(dgImgDisciplinas.Index).ToolTipText = "Disciplinas"
                    .Cells(dgImgTurmas.Index).ToolTipText = "Turmas"

                    ' Only lines under level-1 "91" get the icons on the class and subject
                    ' columns.
                    If Lin.CodNivel1 = "91" Then .Cells(dgImgTurmas.Index).Value = IcoExcel
                    If Lin.CodNivel1 = "91" Then .Cells(dgImgDisciplinas.Index).Value = IcoExcel

                End With
            Next
            CalculaTotais()

        End If

    End Sub

    ''' <summary>
    ''' For each row in the grid, finds the first given parent code that prefixes the row's code. It
    ''' ticks the row only if that parent has not been used yet, so each parent ticks at most its
    ''' first child. For example, with parents "91" and "95" and rows "911", "912" and "951", the
    ''' rows "911" and "951" are ticked.
    ''' </summary>
    Private Sub SelecionaCodigosDG(ByVal Codigos As List(Of String), ByVal DGNivel As DataGridView)
        Dim CodigosInFg As New List(Of String)
        Dim CodigosUsados As New List(Of String)

        For I As Integer = 0 To DGNivel.Rows.Count - 1
            Dim R As DataGridViewRow = DGNivel.Rows(I)
            Dim Dados As ContabilidadeAnaliticaService.InfoNivel = TryCast(R.Tag, ContabilidadeAnaliticaService.InfoNivel)
            Dim CodigoConta As String = Dados.CodigoConta
            ' Find returns the first parent code, in list order, that matches the prefix, or
            ' Nothing when the row has no ticked parent.
            Dim CodigoSel As String = Codigos.Find(Function(x) CodigoConta.StartsWith(x))

            If CodigoSel IsNot Nothing AndAlso Not CodigosUsados.Contains(CodigoSel) Then
                R.Cells(0).Value = True
                CodigosUsados.Add(CodigoSel)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Level-5 version of the default ticking. It ticks the first child of each ticked level-4
    ''' code, but only among rows whose description contains the description of the first level-5
    ''' entry with CodTipoCusto "3".
    ''' </summary>
    Private Sub SelecionaCodigosDGNivel5(ByVal Codigos As List(Of String))
        Dim DescricaoNivel3 As String = ""

        ' The local variable reuses the name DadosNivel3 but holds an entry from the level-5 list.
        ' It only supplies the description used as a filter.
        Dim DadosNivel3 As ContabilidadeAnaliticaService.InfoNivel = DadosNivel5.Find(Function(x) x.CodTipoCusto = "3")

        If DadosNivel3 IsNot Nothing Then DescricaoNivel3 = DadosNivel3.Descricao

        Dim CodigosInFg As New List(Of String)
        Dim CodigosUsados As New List(Of String)

        For I As Integer = 0 To DGNivel5.Rows.Count - 1
            Dim R As DataGridViewRow = DGNivel5.Rows(I)
            Dim Dados As ContabilidadeAnaliticaService.InfoNivel = TryCast(R.Tag, ContabilidadeAnaliticaService.InfoNivel)
            Dim CodigoConta As String = Dados.CodigoConta
            Dim Descricao As String = Dados.Descricao
            Dim CodigoSel As String = Codigos.Find(Function(x) CodigoConta.StartsWith(x))

            ' The parent is marked as used only when a row passes the description filter. A parent
            ' whose first child fails the filter can still tick a later child.
            If CodigoSel IsNot Nothing AndAlso (Not CodigosUsados.Contains(CodigoSel) And Descricao.Contains(DescricaoNivel3)) Then
                R.Cells(0).Value = True
                CodigosUsados.Add(CodigoSel)
            End If
        Next
    End Sub

    Private Sub DGAnalitica_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAnalitica.CellClick
        Dim CellClicked As Boolean = False

        If e.ColumnIndex = dgImgTurmas.Index Or e.ColumnIndex = dgtTurmas.Index Then CellClicked = True
        If e.ColumnIndex = dgImgDisciplinas.Index Or e.ColumnIndex = dgtDisciplinas.Index Then CellClicked = True
    End Sub

    ''' <summary>
    ''' Applies a class selection to the current results row. Classes whose ids are missing from the
    ''' list are removed, and new ids are added as copies taken from ListaTurmas. Subjects and the
    ''' student count are then reloaded for the new class set, and the totals recalculated.
    ''' </summary>
    Private Sub EscolheuTurmas(ByVal ListaIdsTurmasSel As List(Of Integer), ByVal ListaTurmas As List(Of DTOTurmas), ByVal HaAlteracoes As Boolean)

        ' The flag is overwritten with the picker's value, not combined with the earlier value.
        HouveAlteracoes = HaAlteracoes

        If HouveAlteracoes Then
            Dim R As DataGridViewRow = DGAnalitica.CurrentRow
            Dim Dados As DTOAnalitica.Linha = TryCast(R.Tag, DTOAnalitica.Linha)

            If Dados IsNot Nothing Then
                ' Keeps existing class objects whose ids are still selected, so only classes that
                ' are actually new are copied.
                Dados.ListaTurmasSel.RemoveAll(Function(x) ListaIdsTurmasSel.Contains(x.IdTurma) = False)
                For Each I As Integer In ListaIdsTurmasSel
                    If Dados.ListaTurmasSel.Exists(Function(x) x.IdTurma = I) = False Then
                        Dim Dado As DTOTurmas = ListaTurmas.Find(Function(x) x.IdTurma = I)

                        If Dado IsNot Nothing Then
                            Dim DTNova As New DTOTurmas(Dado.PkTabela, I, Dado.IdEscola, Dado.IdAnoEscolar, Dado.NomeTurma, Dado.IdNivel)
                            Dados.ListaTurmasSel.Add(DTNova)
                        End If

                    End If

                Next
                'Disciplinas
                Dim DadosDT As DTOTurmasDisciplinas = DadosTurmasDisciplinas.GetDisciplinasTurmasAlunos(Dados.IdEscola, Dados.IdNivel, Dados.ListaTurmasSel, Dados.TipoEnsino, False)

                ' Subjects and students are recalculated from the updated class list, so any
                ' earlier subject selection on this line is replaced.
                Dados.ListaDisciplinasSel = DadosDT.ListaDisciplinas
                Dados.TodasDisciplinas = DadosDT.ListaDisciplinas.Clone
                Dados.NumAlunos = DadosDT.NumAlunos

                'Dados da Linha
                R.Cells(dgtTurmas.Index).Value = "(" & Dados.ListaTurmasSel.Count & ") Turma(s)"
                R.Cells(dgtTurmas.Index).ToolTipText = Dados.DaDescricaoTurmas
                R.Cells(dgtDisciplinas.Index).Value = "(" & Dados.ListaDisciplinasSel.Count & ") Disciplina(s)"
                R.Cells(dgtDisciplinas.Index).ToolTipText = Dados.DaDescricaoDisciplinas
                R.Cells(dgtNAlunos.Index).Value = Dados.NumAlunos

                R.Cells(dgtCusto.Index).Value = Dados.Custo.ToString("0.0000")
                ' Recalculates every row's cost share, because the total student count has
                ' changed.
                CalculaTotais()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Applies a subject selection to the current results row in the same remove-then-add way as
    ''' the class selection. Each new subject also copies IdTurma from the source. The student count
    ''' is not reloaded here.
    ''' </summary>
    Private Sub EscolheuDisciplinas(ByVal ListaIdsDisciplinasSel As List(Of Integer), ByVal ListaDisciplinas As List(Of DTODisciplina), ByVal HaAlteracoes As Boolean)

        HouveAlteracoes = HaAlteracoes

        If HouveAlteracoes Then
            Dim R As DataGridViewRow = DGAnalitica.CurrentRow
            Dim Dados As DTOAnalitica.Linha = TryCast(R.Tag, DTOAnalitica.Linha)

            If Dados IsNot Nothing Then
                ' Subjects whose ids are no longer selected are removed; those still selected keep
                ' their existing objects.
                Dados.ListaDisciplinasSel.RemoveAll(Function(x) ListaIdsDisciplinasSel.Contains(x.IdDisciplina) = False)
                For Each I As Integer In ListaIdsDisciplinasSel
                    If Dados.ListaDisciplinasSel.Exists(Function(x) x.IdDisciplina = I) = False Then
                        Dim Dado As DTODisciplina = ListaDisciplinas.Find(Function(x) x.IdDisciplina = I)
                        If Dado IsNot Nothing Then
                            Dim DTNova As New DTODisciplina(Dado.PkTabela, I, Dado.IdEscola, Dado.NomeDisciplina)
                            DTNova.IdTurma = Dado.IdTurma
                            Dados.ListaDisciplinasSel.Add(DTNova)
                        End If

                    End If

                Next
                'Disciplinas
                R.Cells(dgtTurmas.Index).Value = "(" & Dados.ListaTurmasSel.Count & ") Turma(s)"
                R.Cells(dgtTurmas.Index).ToolTipText = Dados.DaDescricaoTurmas
                R.Cells(dgtDisciplinas.Index).Value = "(" & Dados.ListaDisciplinasSel.Count & ") Disciplina(s)"
                R.Cells(dgtDisciplinas.Index).ToolTipText = Dados.DaDescricaoDisciplinas
                ' The cell is filled from the line's stored NumAlunos, which this method does not
                ' change.
                R.Cells(dgtNAlunos.Index).Value = Dados.NumAlunos

                R.Cells(dgtCusto.Index).Value = Dados.Custo.ToString("0.000")
                CalculaTotais()

            End If

        End If
    End Sub

#Region "Evento dos grids de Nivel"
    ''' <summary>
    ''' Only clicks on the checkbox column start the cascade, which rebuilds levels 2 to 5 and the
    ''' table with default ticks below this grid.
    ''' </summary>
    Private Sub DGNivel1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGNivel1.CellContentClick

        If e.ColumnIndex = 0 Then
            PreencheNivel2()
            'Marca Alterações para troca de Grids e limpar os valores.
            HouveAlteracoes = True

        End If
    End Sub

    ''' <summary>
    ''' A tick at level 2 rebuilds levels 3 to 5 and the table; levels 1 and 2 keep their ticks.
    ''' </summary>
    Private Sub DGNivel2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGNivel2.CellContentClick

        If e.ColumnIndex = 0 Then
            PreencheNivel3()
            'Marca Alterações para troca de Grids e limpar os valores.
            HouveAlteracoes = True
        End If

    End Sub

    ''' <summary>
    ''' A tick at level 3 rebuilds levels 4 and 5 and the table.
    ''' </summary>
    Private Sub DGNivel3_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGNivel3.CellContentClick

        If e.ColumnIndex = 0 Then
            PreencheNivel4()
            'Marca Alterações para troca de Grids e limpar os valores.
            HouveAlteracoes = True
        End If

    End Sub

    ''' <summary>
    ''' A tick at level 4 rebuilds level 5 and the table.
    ''' </summary>
    Private Sub DGNivel4_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGNivel4.CellContentClick

        If e.ColumnIndex = 0 Then
            PreencheNivel5()
            'Marca Alterações para troca de Grids e limpar os valores.
            HouveAlteracoes = True
        End If

    End Sub

    ''' <summary>
    ''' A tick at level 5 rebuilds only the results table. Lines for codes that are still ticked
    ''' keep their class and subject choices.
    ''' </summary>
    Private Sub DGNivel5_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGNivel5.CellContentClick

        If e.ColumnIndex = 0 Then
            PreencheTabela()
            'Marca Alterações para troca de Grids e limpar os valores.
            HouveAlteracoes = True
        End If

    End Sub
#End Region
End Class
