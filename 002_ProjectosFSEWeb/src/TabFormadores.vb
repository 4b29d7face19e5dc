' Shows the DadosFormadorAccao records of one ACCAO in a grid, with Sala and FCT hours for the
' course year, the following year and in total, plus footer totals. PopulateForm stores the course
' and calls FillDGListaFormadores, which loads the rows and then the totals. Double-clicking a row
' opens J_AlterarHorasFormacao, and its HorasDeFormacaoAlteradas event sends the edited record
' back to ActualizaGrid. Each row's Tag holds its DTO, and the double-click handler, ActualizaGrid
' and PreencheTotais all read the data from it.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto

Public Class TabFormadores
    Inherits MilaLia.Core.Web.UserControlBase

    ''' <summary>
    ''' Pk_Accao selects the rows to load and is passed to the edit dialog; Ano titles the year
    ''' headers.
    ''' </summary>
    Private _Curso As ACCAO
    Private _ProjectoActivo As PROJECTO
    Private _SalaDesd As Double
    Private _FCT As Double

    ''' <summary>
    ''' If SessionData.ProjectoActivo is Nothing it returns before touching the grid, so earlier
    ''' rows remain. A Nothing course clears the grid instead.
    ''' </summary>
    Public Sub PopulateForm(ByVal ac As ACCAO)
        _Curso = ac
        Dim pServc As New ProjectosServices
        _ProjectoActivo = pServc.GetProjectoActivo(SessionData.MedidaCorrente)
        If SessionData.ProjectoActivo Is Nothing Then
            Exit Sub
        End If

        If ac Is Nothing Then
            DGListaFormadores.Clear
            Exit Sub
        End If

        FillDGListaFormadores()
        Styler.ForceApply(Me)
    End Sub


    ''' <summary>
    ''' Builds a grouped header row over the grid columns. Ano titles the pair of columns starting
    ''' at col2, Ano + 1 the pair starting at col4, and "Total" the pair starting at col6. It reads
    ''' _Curso.Ano, so the caller must check _Curso first.
    ''' </summary>
    Private Sub AddExtendedHeaders()
        Dim headers As New List(Of DataGridViewExtenderizer.Header)
        headers.Add(New DataGridViewExtenderizer.Header With {.Title = "", .ColSpan = 1, .StartIndex = dgtFormador.Index})
        headers.Add(New DataGridViewExtenderizer.Header With {.Title = _Curso.Ano, .ColSpan = 2, .StartIndex = col2.Index})
        headers.Add(New DataGridViewExtenderizer.Header With {.Title = _Curso.Ano + 1, .ColSpan = 2, .StartIndex = col4.Index})
        headers.Add(New DataGridViewExtenderizer.Header With {.Title = "Total", .ColSpan = 2, .StartIndex = col6.Index})
        headers.Add(New DataGridViewExtenderizer.Header With {.Title = "", .ColSpan = 1, .StartIndex = dgtScroll.Index})
        DataGridViewExtenderizer.Extend(DGListaFormadores, headers)

    End Sub

    Private Sub FillDGListaFormadores()
        If _Curso Is Nothing Then Exit Sub
        ' Without designer columns there is nothing to extend or fill.
        If DGListaFormadores.Columns.Count = 0 Then Exit Sub

        AddExtendedHeaders()

        DGListaFormadores.Clear()

        txtFCT.Text = _FCT
        txtSalaEDesd.Text = _SalaDesd

        Dim dmServc As New FormadoresServices
        Dim listFormadores As List(Of DadosFormadorAccao) = dmServc.GetListaFormadoresDoCurso(_Curso.Pk_Accao)
        For Each f As DadosFormadorAccao In listFormadores
            ' Rounding applies only to the displayed cells; the DTO kept in Tag keeps the raw
            ' hours.
            Dim horasSalaAno1 As Double = UtilService.ArredondaParaExcelPOPH(f.horasSalaAno1)
            Dim horasFCTAno1 As Double = UtilService.ArredondaParaExcelPOPH(f.horasFctAno1)
            Dim horasSalaAno2 As Double = UtilService.ArredondaParaExcelPOPH(f.horasSalaAno2)
            Dim horasFCTAno2 As Double = UtilService.ArredondaParaExcelPOPH(f.horasFctAno2)
            Dim horasSalaTotal As Double = UtilService.ArredondaParaExcelPOPH(f.horasSalaTotal)
            Dim horasFCTTotal As Double = UtilService.ArredondaParaExcelPOPH(f.horasFCTTotal)
            ' Values go in column order: name, then Sala/FCT for year one, year two and the total.
            DGListaFormadores.Rows.Add(f.nomeFormador, horasSalaAno1, horasFCTAno1, horasSalaAno2, horasFCTAno2, horasSalaTotal, horasFCTTotal)
            ' The Tag is the row's data source for editing, refreshing and totals.
            DGListaFormadores.LastRow.Tag = f
        Next
        ' Rows are sorted by name once they are all added, so the order does not depend on the
        ' service's order.
        DGListaFormadores.Sort(dgtFormador, ListSortDirection.Ascending)

        PreencheTotais()
    End Sub

    Private Sub DGListaFormadores_CellDoubleClick(
        ByVal sender As Object,
        ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) _
        Handles DGListaFormadores.CellDoubleClick
        If DGListaFormadores.CurrentRow Is Nothing Then Exit Sub
        Dim reg As DadosFormadorAccao = DGListaFormadores.CurrentRow.Tag

        Dim frm As New J_AlterarHorasFormacao
        frm.PopulateForm(reg, _Curso.Pk_Accao, False)
        ' The handler is attached before ShowDialog, so edits raised while the dialog is open
        ' reach ActualizaGrid.
        AddHandler frm.HorasDeFormacaoAlteradas, AddressOf ActualizaGrid
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Finds rows by idFormador, replaces their Tag and rewrites cells 1 to 6. Cell 0, the name, is
    ''' left as it was.
    ''' </summary>
    Private Sub ActualizaGrid(reg As DadosFormadorAccao)
        For Each row As DataGridViewRow In DGListaFormadores.Rows
            Dim dados As DadosFormadorAccao = row.Tag
            If dados.idFormador = reg.idFormador Then
                row.Tag = reg


                Dim horasSalaAno1 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaAno1)
                Dim horasFCTAno1 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctAno1)
                Dim horasSalaAno2 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaAno2)
                Dim horasFCTAno2 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctAno2)
                Dim horasSalaTotal As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaTotal)
                Dim horasFCTTotal As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctTotal)

                row.Cells.Item(1).Value = horasSalaAno1
                row.Cells.Item(2).Value = horasFCTAno1
                row.Cells.Item(3).Value = horasSalaAno2
                row.Cells.Item(4).Value = horasFCTAno2
                row.Cells.Item(5).Value = horasSalaTotal
                row.Cells.Item(6).Value = horasFCTTotal
            End If
        Next

        ' Totals are recomputed from the replaced Tags, not from the cells.
        PreencheTotais()
        DGListaFormadores.Update()
    End Sub

    ''' <summary>
    ''' The footer totals add the unrounded hours of each row's DTO. The Sala and FCT grand totals
    ''' are the sums of the two yearly totals.
    ''' </summary>
    Private Sub PreencheTotais()
        Dim totalSalaAno1 As Double = 0
        Dim totalFctAno1 As Double = 0
        Dim totalSalaAno2 As Double = 0
        Dim totalFctAno2 As Double = 0
        For Each r As DataGridViewRow In DGListaFormadores.Rows
            Dim d As DadosFormadorAccao = r.Tag
            totalSalaAno1 += d.horasSalaAno1
            totalFctAno1 += d.horasFctAno1
            totalSalaAno2 += d.horasSalaAno2
            totalFctAno2 += d.horasFctAno2
        Next
        ' "N02" gives two decimals with culture group separators; 1234.5 shows as "1,234.50" under
        ' en-US.
        txtTotalSalaAno1.Text = totalSalaAno1.ToString("N02")
        txtTotalFctAno1.Text = totalFctAno1.ToString("N02")
        txtTotalSalaAno2.Text = totalSalaAno2.ToString("N02")
        txtTotalFctAno2.Text = totalFctAno2.ToString("N02")
        txtTotalFct.Text = (totalFctAno1 + totalFctAno2).ToString("N02")
        txtTotalSala.Text = (totalSalaAno1 + totalSalaAno2).ToString("N02")
    End Sub
End Class
