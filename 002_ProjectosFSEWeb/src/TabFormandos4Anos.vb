' Lists one course's trainees in a grid, showing sala and FCT hours and days for each of four
' years plus totals, with every figure rounded by ArredondaParaExcelPOPH. populateform stores the
' course and, when a project is active, fills the grid. Filling adds grouped year headers built
' from the active project's dates, loads rows from FormandosServices, and keeps each source record
' in its row's Tag. Double-clicking a row opens an edit dialog whose HorasDeFormacaoAlteradas
' event writes the new figures back into the grid. The delete button asks for confirmation, logs
' the deletion, deletes through AccoesServices and removes the row.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.Dto

Public Class TabFormandos4Anos
    Inherits MilaLia.Core.Web.UserControlBase


    ''' <summary>
    ''' Course being shown. Its Pk_Accao is used by the grid fill, the edit dialog and the delete.
    ''' </summary>
    Dim _curso As ProjectosFSE.DAL.Accao

    ''' <summary>
    ''' The course is stored before the project check, so _curso is kept even when no project is
    ''' active and the grid is left unfilled.
    ''' </summary>
    Public Sub populateform(ac As ProjectosFSE.DAL.Accao)

        _curso = ac
        If SessionData.ProjectoActivo Is Nothing Then Return

        filldglistaformandos()

        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
    End Sub


    ''' <summary>
    ''' Each StartIndex is the previous StartIndex plus its ColSpan, for example 2+4=6, matching the
    ''' 21 grid columns. The last year title comes from DataFim rather than DataInicio.Year + 3.
    ''' </summary>
    Private Sub AddExtendedHeaders()

        Dim headers As New List(Of DataGridViewExtenderizer.Header)

        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = "", .ColSpan = 2, .StartIndex = 0})
        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = SessionData.ProjectoActivo.DataInicio.Year, .ColSpan = 4, .StartIndex = 2})
        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = SessionData.ProjectoActivo.DataInicio.Year + 1, .ColSpan = 4, .StartIndex = 6})
        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = SessionData.ProjectoActivo.DataInicio.Year + 2, .ColSpan = 4, .StartIndex = 10})
        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = SessionData.ProjectoActivo.DataFim.Year, .ColSpan = 4, .StartIndex = 14})
        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = "Total", .ColSpan = 2, .StartIndex = 18})
        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = "", .ColSpan = 1, .StartIndex = 20})

        DataGridViewExtenderizer.Extend(DGListaFormandos, headers)
    End Sub

    Private Sub filldglistaformandos()


        If _curso Is Nothing Then Exit Sub

        ' Returns without filling when the grid has no columns defined.
        If DGListaFormandos.Columns.Count = 0 Then Exit Sub

        ' Old rows are cleared before the headers and rows are added again, so repeated calls do
        ' not duplicate rows.
        DGListaFormandos.Clear()

        AddExtendedHeaders()

        For Each reg As DadosFormandoAccao In (New ProjectosFSE.DAL.FormandosServices).GetFormandosDoCurso(_curso.Pk_Accao, True)


            ' Uses the same rounding helper as ActualizaGrid, so an edited row shows values in the
            ' same form as a freshly loaded one.
            Dim horasSala1 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno1)
            Dim horasFCT1 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno1)
            Dim diasSala1 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno1)
            Dim diasFCT1 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno1)

            Dim horasSala2 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno2)
            Dim horasFCT2 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno2)
            Dim diasSala2 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno2)
            Dim diasFCT2 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno2)

            Dim horasSala3 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno3)
            Dim horasFCT3 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno3)
            Dim diasSala3 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno3)
            Dim diasFCT3 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno3)

            Dim horasSala4 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno4)
            Dim horasFCT4 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno4)
            Dim diasSala4 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno4)
            Dim diasFCT4 = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno4)

            Dim horasTotal = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasTotal)
            Dim diasTotal = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasTotal)


            ' Keeps only the first and last words of the trimmed name. "Ana Maria Silva" becomes
            ' "Ana Silva", while a one-word name such as "Ana" becomes "Ana Ana".
            Dim primeiroNome = Split(Trim(reg.NomeFormando), " ")
            Dim nomeFormando = primeiroNome(0) & " " & primeiroNome(primeiroNome.Length - 1)

            ' The argument order fixes the column order 0 to 19, which ActualizaGrid relies on
            ' when it writes cells by index.
            DGListaFormandos.Rows.Add(nomeFormando, reg.Situacao,
                                      horasSala1, horasFCT1, diasSala1, diasFCT1,
                                      horasSala2, horasFCT2, diasSala2, diasFCT2,
                                      horasSala3, horasFCT3, diasSala3, diasFCT3,
                                      horasSala4, horasFCT4, diasSala4, diasFCT4,
                                      horasTotal, diasTotal)
            ' The record is kept on the row so that edit and delete can recover it after sorting
            ' has reordered the rows.
            DGListaFormandos.LastRow.Tag = reg
        Next

        ' Sorting by the short name happens once, after all rows are added.
        DGListaFormandos.Sort(dgtFormando, ListSortDirection.Ascending)

    End Sub
    Private Sub DGListaFormandos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFormandos.CellDoubleClick
        ' Works on CurrentRow rather than on the clicked cell's row index.
        If DGListaFormandos.CurrentRow Is Nothing Then Exit Sub

        Dim reg = CType(DGListaFormandos.CurrentRow.Tag, DadosFormandoAccao)

        Dim alteraHorasFormacaoFormando As New J_AlteraHorasFormacaoFormando()
        alteraHorasFormacaoFormando.PopulateForm(reg, _curso.Pk_Accao, True)

        ' The handler is attached to a new dialog instance on each double-click, and it runs
        ' whenever that dialog raises the event.
        AddHandler alteraHorasFormacaoFormando.HorasDeFormacaoAlteradas, AddressOf ActualizaGrid
        alteraHorasFormacaoFormando.ShowDialog()
    End Sub

    ''' <summary>
    ''' Every row whose record has the same idFormando gets the new record as its Tag, and cells 2
    ''' to 19 are rewritten. The name and Situacao cells (0 and 1) keep their old values.
    ''' </summary>
    Private Sub ActualizaGrid(reg As DadosFormandoAccao)

        For Each row As DataGridViewRow In DGListaFormandos.Rows
            Dim r = CType(row.Tag, DadosFormandoAccao)

            If r.idFormando = reg.idFormando Then
                row.Tag = reg
                row.Cells(2).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno1)
                row.Cells(3).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno1)
                row.Cells(4).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno1)
                row.Cells(5).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno1)
                row.Cells(6).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno2)
                row.Cells(7).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno2)
                row.Cells(8).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno2)
                row.Cells(9).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno2)
                row.Cells(10).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno3)
                row.Cells(11).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno3)
                row.Cells(12).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno3)
                row.Cells(13).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno3)
                row.Cells(14).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno4)
                row.Cells(15).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno4)
                row.Cells(16).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno4)
                row.Cells(17).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno4)
                row.Cells(18).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.HorasTotal)
                row.Cells(19).Value = ProjectosFSE.DAL.UtilService.ArredondaParaExcelPOPH(reg.DiasTotal)
            End If
        Next
        DGListaFormandos.Update()
    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click

        If DGListaFormandos.CurrentRow Is Nothing Then
            MyMsg.W("Não selecionou um aluno.")
            Exit Sub
        End If

        ' The deletion runs only in the confirmation callback, and ApagaRegisto reads CurrentRow
        ' at the moment the callback runs.
        MyMsg.YN("Tem a certeza que pretende eliminar o aluno selecionado da turma?", Sub() ApagaRegisto())

    End Sub

    Private Sub ApagaRegisto()
        Dim f = CType(DGListaFormandos.CurrentRow.Tag, DadosFormandoAccao)

        ' The log entry is written before the delete and records the id, the full name and today's
        ' date.
        ProjectosFSE.DAL.LogService.SaveLog(UserSession.GetFromSession.NomeUtilizador, "Formando Apagado da Acção", "Formando com ID:" & f.idFormando & ", Nome:" & f.NomeFormando & ", apagado no dia " & Now.Date)

        Dim dal As New ProjectosFSE.DAL.AccoesServices
        ' The grid row is removed only after DeleteAlunoDaTurma returns, so if that call throws,
        ' the row stays in the grid.
        dal.DeleteAlunoDaTurma(f.idFormando, _curso.Pk_Accao)
        DGListaFormandos.Rows.Remove(DGListaFormandos.CurrentRow)
    End Sub

End Class
