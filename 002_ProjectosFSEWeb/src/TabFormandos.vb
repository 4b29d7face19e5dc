' Shows the students of one course action in a grid, with hours and days in room and in FCT for
' two consecutive years plus totals, and sums the action's taught hours from its disciplines.
' populateform stores the action in _curso, which every other method reads, so it must run first.
' filldglistaformandos rebuilds the grid and then calls CalculaHorasLecionadas to fill the three
' text boxes. Each grid row keeps its DadosFormandoAccao record in Tag, and the double-click
' editor, ActualizaGrid and deletion all read the record from there.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Style
Imports GalmelioServices.Entities
Imports ProjectosFSE.DAL

Public Class TabFormandos
Inherits UserControlBase

    ''' <summary>
    ''' Current course action, set only by populateform and read by every other method.
    ''' </summary>
    Private _curso As DAL.Accao
    ''' <summary>
    ''' _curso is set before the active-project check, so with no active project the action is
    ''' stored but the grid is left as it was. A Nothing action clears the grid.
    ''' </summary>
    Public Sub populateform(ac As Accao)
        _curso = ac
        If ApplicationHelper.GetFromApplication.TemProfissional Then
            CmdAdicionarFormando.Visible = False
        End If
        If SessionData.ProjectoActivo Is Nothing Then
            Exit Sub
        End If
        If ac Is Nothing Then
            DGListaFormandos.Clear()
        Else
            filldglistaformandos()
            Styler.ForceApply(Me)
        End If
    End Sub

    ''' <summary>
    ''' Draws a header row above the columns, grouped as 2 + 4 + 4 + 2 + 1 columns. If Ano is N, the
    ''' second group is titled N and the third N + 1. Each group starts at a designer column's
    ''' index.
    ''' </summary>
    Private Sub AddExtendedHeaders()

        Dim spanList As New List(Of DataGridViewExtenderizer.Header)
        spanList.Add(New DataGridViewExtenderizer.Header With {.Title = "", .ColSpan = 2, .StartIndex = dgtFormando.Index})
        spanList.Add(New DataGridViewExtenderizer.Header With {.Title = _curso.Ano, .ColSpan = 4, .StartIndex = col3.Index})
        spanList.Add(New DataGridViewExtenderizer.Header With {.Title = _curso.Ano + 1, .ColSpan = 4, .StartIndex = col7.Index})
        spanList.Add(New DataGridViewExtenderizer.Header With {.Title = "Total", .ColSpan = 2, .StartIndex = col11.Index})
        spanList.Add(New DataGridViewExtenderizer.Header With {.Title = "", .ColSpan = 1, .StartIndex = dgtScroll.Index})

        DataGridViewExtenderizer.Extend(DGListaFormandos, spanList)

    End Sub

    Private Sub filldglistaformandos()
        ' Skips filling when no action is set or the grid's columns are not built yet.
        If _curso Is Nothing OrElse DGListaFormandos.Columns.Count = 0 Then Exit Sub

        DGListaFormandos.Clear()
        AddExtendedHeaders()


        ' The twelve values are added in column order 0 to 11. ActualizaGrid writes cells 2 to 11
        ' by position, so both places must change together.
        For Each dadosfa As Dto.DadosFormandoAccao In New FormandosServices().GetFormandosDoCurso(_curso.Pk_Accao, True)

            Dim hrssalaAno1 As Double = UtilService.ArredondaParaExcelPOPH(dadosfa.HorasSalaAno1)
            Dim hrsFCTAno1 As Double = UtilService.ArredondaParaExcelPOPH(dadosfa.HorasFctAno1)
            Dim DiasSalaAno1 As Double = UtilService.ArredondaParaExcelPOPH(dadosfa.DiasSalaAno1)
            Dim DiasFctAno1 As Double = UtilService.ArredondaParaExcelPOPH(dadosfa.DiasFctAno1)

            Dim hrssalaAno2 As Double = UtilService.ArredondaParaExcelPOPH(dadosfa.HorasSalaAno2)
            Dim hrsFCTAno2 As Double = UtilService.ArredondaParaExcelPOPH(dadosfa.HorasFctAno2)
            Dim DiasSalaAno2 As Double = UtilService.ArredondaParaExcelPOPH(dadosfa.DiasSalaAno2)
            Dim DiasFctAno2 As Double = UtilService.ArredondaParaExcelPOPH(dadosfa.DiasFctAno2)

            Dim hrstotal As Double = UtilService.ArredondaParaExcelPOPH(dadosfa.HorasTotal)
            Dim diastotal As Double = UtilService.ArredondaParaExcelPOPH(dadosfa.DiasTotal)

            DGListaFormandos.Rows.Add(dadosfa.NomeFormando, dadosfa.Situacao, hrssalaAno1, hrsFCTAno1, DiasSalaAno1, DiasFctAno1, hrssalaAno2, hrsFCTAno2, DiasSalaAno2, DiasFctAno2, hrstotal, diastotal)
            ' Keeps the source record on the row so later edits and deletions can reach its ids.
            DGListaFormandos.LastRow.Tag = dadosfa
        Next

        ' Sorts by student name after all rows are added.
        DGListaFormandos.Sort(dgtFormando, System.ComponentModel.ListSortDirection.Ascending)

        CalculaHorasLecionadas()
    End Sub

    ''' <summary>
    ''' For each discipline and each semester, adds only the larger of the normal and split hours;
    ''' on a tie the normal value is used. For example, normal 30 and split 45 add 45. Disciplines
    ''' with TP = 1 go to txtHorasPraticas; all others go to txtHorasLeccionadas. The total is the
    ''' sum of both.
    ''' </summary>
    Private Sub CalculaHorasLecionadas()
        Dim SomaTextoAprendizagem As Double = 0
        Dim SomaCartI As Double = 0
        For Each disc As DAL.DisciplinaDaAccao In New AccoesServices().GetAllDisciplina(_curso.Pk_Accao)
            If disc.TP = 1 Then
                Dim val1 As Double = disc.Normal1Semestre
                Dim val3 As Double = disc.Desdobrado1Semestre
                Dim val2 As Double = disc.Normal2Semestre
                Dim val4 As Double = disc.Desdobrado2Semestre
                If val1 >= val3 Then SomaTextoAprendizagem += val1
                If val3 > val1 Then SomaTextoAprendizagem += val3
                If val2 >= val4 Then SomaTextoAprendizagem += val2
                If val4 > val2 Then SomaTextoAprendizagem += val4
            Else
                Dim val1 As Double = disc.Normal1Semestre
                Dim val3 As Double = disc.Desdobrado1Semestre
                Dim val2 As Double = disc.Normal2Semestre
                Dim val4 As Double = disc.Desdobrado2Semestre
                If val1 >= val3 Then SomaCartI += val1
                If val3 > val1 Then SomaCartI += val3
                If val2 >= val4 Then SomaCartI += val2
                If val4 > val2 Then SomaCartI += val4
            End If
        Next
        txtHorasLeccionadas.Text = Format(Math.Round(SomaCartI, 2), "0.00")
        txtHorasPraticas.Text = Format(Math.Round(SomaTextoAprendizagem, 2), "0.00")
        txtTotal.Text = Format(Math.Round(SomaTextoAprendizagem + SomaCartI, 2), "0.00")
    End Sub


    ''' <summary>
    ''' Works from CurrentRow, not from the clicked cell's index. A new form and a new handler are
    ''' created on every double-click.
    ''' </summary>
    Private Sub DGListaFormandos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFormandos.CellDoubleClick

        If DGListaFormandos.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim dfa = DirectCast(DGListaFormandos.CurrentRow.Tag, Dto.DadosFormandoAccao)
        Dim Frm As New J_AlteraHorasFormacaoFormando
        Frm.PopulateForm(dfa, _curso.Pk_Accao, False)
        AddHandler Frm.HorasDeFormacaoAlteradas, AddressOf ActualizaGrid
        Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Finds rows by idFormando and replaces the Tag and cells 2 to 11 with rounded values. The
    ''' name and situation cells are left as they were, and the grid is not sorted again.
    ''' </summary>
    Private Sub ActualizaGrid(reg As Dto.DadosFormandoAccao)
        For Each x As DataGridViewRow In DGListaFormandos.Rows
            Dim y = DirectCast(x.Tag, Dto.DadosFormandoAccao)
            If y.idFormando = reg.idFormando Then
                x.Tag = reg
                x.Cells(2).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno1)
                x.Cells(3).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno1)
                x.Cells(4).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno1)
                x.Cells(5).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno1)
                x.Cells(6).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno2)
                x.Cells(7).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno2)
                x.Cells(8).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno2)
                x.Cells(9).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno2)
                x.Cells(10).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasTotal)
                x.Cells(11).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasTotal)
            End If
        Next
        Me.DGListaFormandos.Update()

    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        If DGListaFormandos.CurrentRow Is Nothing Then
            MyMsg.W("Não selecionou um aluno.")
            Exit Sub
        End If
        ' Deletion runs only if the user confirms, through the ApagaRegisto callback.
        MyMsg.YN("Tem a certeza que pretende eliminar o aluno selecionado da turma?", AddressOf ApagaRegisto)
    End Sub

    ''' <summary>
    ''' Reads CurrentRow when the callback runs. Logs the student's id and name first, then deletes
    ''' the student from the action through the service, then removes the row from the grid.
    ''' </summary>
    Private Sub ApagaRegisto()
        Dim dfa = DirectCast(DGListaFormandos.CurrentRow.Tag, Dto.DadosFormandoAccao)
        LogService.SaveLog(UserSession.GetFromSession.NomeUtilizador, "Formando Apagado da Acção", "Formando com ID:" & dfa.idFormando & ", Nome:" & dfa.NomeFormando & ", apagado no dia " & Now.Date)
        Dim ds As New AccoesServices
        ds.DeleteAlunoDaTurma(dfa.idFormando, _curso.Pk_Accao)
        DGListaFormandos.Rows.Remove(DGListaFormandos.CurrentRow)
    End Sub
End Class
