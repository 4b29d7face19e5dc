' Shows the trainees of one course in a grid, with hours and days in room and in FCT for each of
' three project years plus totals. populateform stores the course, and filldglistaformandos
' rebuilds the rows, keeping each trainee's record in the row Tag. Double-clicking a row opens an
' edit dialog, whose HorasDeFormacaoAlteradas event feeds ActualizaGrid to rewrite that row.
' Deleting asks for confirmation, logs, deletes through AccoesServices and drops the row. The cell
' indexes in ActualizaGrid must follow the value order used in Rows.Add.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web
Imports ProjectosFSE.DAL

Public Class TabFormandos3Anos
    Inherits MilaLia.Core.Web.UserControlBase

    ''' <summary>
    ''' Course whose trainees are shown; set by populateform and read by the fill, edit and delete
    ''' paths, which assume it is already set.
    ''' </summary>
    Private _curso As Accao

    Public Sub populateform(ac As Accao)
        _curso = ac
        ' AddExtendedHeaders reads ProjectoActivo dates, so with no active project the grid is
        ' left untouched rather than filled.
        If SessionData.ProjectoActivo IsNot Nothing Then
            filldglistaformandos()
            Style.Styler.ForceApply(Me)
        End If
    End Sub

    Private Sub AddExtendedHeaders()
        Dim headers As New List(Of DataGridViewExtenderizer.Header)

        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = "", .ColSpan = 2, .StartIndex = dgtFormando.Index})
        ' Year titles come from the project dates: a project from 2020 to 2022 gets headers 2020,
        ' 2021 (start year + 1) and 2022 (end year).
        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = SessionData.ProjectoActivo.DataInicio.Year, .ColSpan = 4, .StartIndex = col3.Index})
        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = SessionData.ProjectoActivo.DataInicio.Year + 1, .ColSpan = 4, .StartIndex = col7.Index})
        ' The third year title uses DataFim, so it follows the end date, not start year + 2.
        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = SessionData.ProjectoActivo.DataFim.Year, .ColSpan = 4, .StartIndex = col13.Index})
        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = "Total", .ColSpan = 2, .StartIndex = col11.Index})
        headers.Add(New DataGridViewExtenderizer.Header() With {.Title = "", .ColSpan = 1, .StartIndex = dgtScroll.Index})

        DataGridViewExtenderizer.Extend(DGListaFormandos, headers)
    End Sub

    Private Sub filldglistaformandos()

        ' Returns silently with no course or when the grid has no columns yet, so rows are never
        ' added to an empty column set.
        If _curso Is Nothing OrElse DGListaFormandos.Columns.Count = 0 Then Return

        ' Clearing first keeps repeated populateform calls from duplicating rows.
        DGListaFormandos.Rows.Clear()
        AddExtendedHeaders()
        For Each reg In (New FormandosServices).GetFormandosDoCurso(_curso.Pk_Accao)
            ' Each figure goes through ArredondaParaExcelPOPH; ActualizaGrid applies the same
            ' call, so edited rows show values rounded the same way.
            Dim horasSalaAno1 = UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno1)
            Dim HorasFCTAno1 = UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno1)

            Dim DiasSalaAno1 = UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno1)
            Dim DiasFCTAno1 = UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno1)

            Dim horasSalaAno2 = UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno2)
            Dim HorasFCTAno2 = UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno2)

            Dim DiasSalaAno2 = UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno2)
            Dim DiasFCTAno2 = UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno2)

            Dim horasSalaAno3 = UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno3)
            Dim HorasFCTAno3 = UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno3)

            Dim DiasSalaAno3 = UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno3)
            Dim DiasFCTAno3 = UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno3)

            Dim HorasTotal = UtilService.ArredondaParaExcelPOPH(reg.HorasTotal)
            Dim DiasTotais = UtilService.ArredondaParaExcelPOPH(reg.DiasTotal)

            ' Keeps only the first and last words: "Ana Maria Silva" becomes "Ana Silva"; a
            ' one-word name "Ana" becomes "Ana Ana".
            Dim aluno = Split(Trim(reg.NomeFormando), " ")
            Dim nome = aluno(0) & " " & aluno(aluno.Length - 1)

            DGListaFormandos.Rows.Add(
                        nome,
                        reg.Situacao,
                        horasSalaAno1,
                        HorasFCTAno1,
                        DiasSalaAno1,
                        DiasFCTAno1,
                        horasSalaAno2,
                        HorasFCTAno2,
                        DiasSalaAno2,
                         DiasFCTAno2,
                        horasSalaAno3,
                        HorasFCTAno3,
                        DiasSalaAno3,
                        DiasFCTAno3,
                        HorasTotal,
                        DiasTotais)
            ' The record in Tag is what editing, ActualizaGrid and deletion read back.
            DGListaFormandos.LastRow.Tag = reg
        Next
        ' Rows are sorted by the shortened name once all are added.
        DGListaFormandos.Sort(dgtFormando, System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Sub DGListaFormandos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFormandos.CellDoubleClick
        If DGListaFormandos.CurrentRow Is Nothing Then Return
        Dim reg As DTO.DadosFormandoAccao = DGListaFormandos.CurrentRow.Tag
        Dim frm As New J_AlteraHorasFormacaoFormando
        frm.PopulateForm(reg, _curso.Pk_Accao, True)
        ' The handler is attached before ShowDialog so a change raised while the dialog is open
        ' refreshes this grid.
        AddHandler frm.HorasDeFormacaoAlteradas, AddressOf ActualizaGrid
        frm.ShowDialog()
    End Sub

    Private Sub ActualizaGrid(ByVal reg As DTO.DadosFormandoAccao)
        For Each row As DataGridViewRow In DGListaFormandos.Rows
            ' Matches rows by idFormando and swaps in the new record, so later edits and deletes
            ' use the updated data.
            If CType(row.Tag, DTO.DadosFormandoAccao).idFormando = reg.idFormando Then
                row.Tag = reg
                ' Cell 0 is the name and 1 Situacao; 2–5, 6–9 and 10–13 are the three years (room
                ' hours, FCT hours, room days, FCT days); 14–15 are totals.
                row.Cells(2).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno1)
                row.Cells(3).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno1)
                row.Cells(4).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno1)
                row.Cells(5).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno1)

                row.Cells(6).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno2)
                row.Cells(7).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno2)
                row.Cells(8).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno2)
                row.Cells(9).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno2)

                row.Cells(10).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasSalaAno3)
                row.Cells(11).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasFctAno3)
                row.Cells(12).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasSalaAno3)
                row.Cells(13).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasFctAno3)

                row.Cells(14).Value = UtilService.ArredondaParaExcelPOPH(reg.HorasTotal)
                row.Cells(15).Value = UtilService.ArredondaParaExcelPOPH(reg.DiasTotal)


            End If
        Next
        DGListaFormandos.Update()

    End Sub

    'apagar registo formando da accao 
    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        If DGListaFormandos.CurrentRow Is Nothing Then
            MyMsg.W("Não selecionou um aluno.")
            Exit Sub
        End If
        ' ApagaRegisto is passed to MyMsg.YN as a callback, so deletion happens only through that
        ' confirmation path.
        MyMsg.YN("Tem a certeza que pretende eliminar o aluno selecionado da turma?", Sub() ApagaRegisto())
    End Sub

    Private Sub ApagaRegisto()
        ' Reads CurrentRow when the callback runs, so the row selected at that moment is the one
        ' deleted.
        Dim reg As ProjectosFSE.Dto.DadosFormandoAccao = DGListaFormandos.CurrentRow.Tag
        ' The log entry is written before the delete, recording the id, full name and current
        ' date.
        LogService.SaveLog(UserSession.GetFromSession().NomeUtilizador, "Formando Apagado da Acção", "Formando com ID:" & reg.idFormando & ", Nome:" & reg.NomeFormando & ", apagado no dia " & Now.Date)

        Dim srv = New AccoesServices
        srv.DeleteAlunoDaTurma(reg.idFormando, _curso.Pk_Accao)
        ' Removes the row locally without reloading the list.
        DGListaFormandos.Rows.Remove(DGListaFormandos.CurrentRow)
    End Sub


End Class
