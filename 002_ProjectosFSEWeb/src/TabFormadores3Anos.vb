' Shows, in a grid, the classroom ("Sala") and FCT hours of each trainer on a course over three
' years plus totals, with footer fields that add up each column. PopulateForm stores the course
' and calls FillDGListaFormadores, which loads the trainers, fills and sorts the rows and then
' runs PreencheTotais. Each row's Tag keeps its unrounded DadosFormadorAccao; the totals, the
' double-click editor and ActualizaGrid all read it. Double-clicking a row opens
' J_AlterarHorasFormacao, whose change event refreshes that row and the totals. ManageLocations
' lines the footer fields up under the grid columns on load and on resize.
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web
Imports MilaLia.Core.Commom.Util
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web.UiExtensions
Imports ProjectosFSE.DAL
Imports SpreadsheetLight
Imports ProjectosFSE.Dto

Public Class TabFormadores3Anos
    Inherits UserControlBase

#Region "Vars Publicas"
    ''' <summary>
    ''' Course being shown. PopulateForm sets it before any guard, and its Pk_Accao is used both to
    ''' load the trainers and by the edit dialog.
    ''' </summary>
    Private _Curso As Accao
    Private _ProjectoActivo As Projecto

#End Region

#Region "Vars Locais"
    Dim _SalaDesd As Double
    Dim _FCT As Double
#End Region

#Region "Func Private"
#End Region

#Region "Metodos Publicos"
    ''' <summary>
    ''' Entry point. With no active project in SessionData it returns before clearing, so the grid
    ''' keeps whatever it showed before. A Nothing course clears the grid instead.
    ''' </summary>
    Sub PopulateForm(ac As Accao)
        _Curso = ac
        _ProjectoActivo = New ProjectosServices().GetProjectoActivo(SessionData.MedidaCorrente)

        If SessionData.ProjectoActivo Is Nothing Then Return

        If ac Is Nothing Then
            Clear(DGListaFormadores)
            Exit Sub
        End If

        FillDGListaFormadores()

        Styler.ForceApply(Me)
    End Sub

    ''' <summary>
    ''' Puts a band of titles over the column pairs: blank over the name, a year over each Sala/FCT
    ''' pair, "Total" over the last pair and blank over the scroll column. The middle year is always
    ''' start year + 1, so a project from 2020 to 2023 gets 2020, 2021 and 2023.
    ''' </summary>
    Private Sub AddExtendedHeaders()
        Dim definitionList As New List(Of DataGridViewExtenderizer.Header)()
        definitionList.Add(New DataGridViewExtenderizer.Header() With {.Title = "", .ColSpan = 1, .StartIndex = dgtFormador.Index})
        definitionList.Add(New DataGridViewExtenderizer.Header() With {.Title = SessionData.ProjectoActivo.DataInicio.Year, .ColSpan = 2, .StartIndex = col2.Index})
        definitionList.Add(New DataGridViewExtenderizer.Header() With {.Title = SessionData.ProjectoActivo.DataInicio.Year + 1, .ColSpan = 2, .StartIndex = col4.Index})
        definitionList.Add(New DataGridViewExtenderizer.Header() With {.Title = SessionData.ProjectoActivo.DataFim.Year, .ColSpan = 2, .StartIndex = col6.Index})
        definitionList.Add(New DataGridViewExtenderizer.Header() With {.Title = "Total", .ColSpan = 2, .StartIndex = col8.Index})
        definitionList.Add(New DataGridViewExtenderizer.Header() With {.Title = "", .ColSpan = 1, .StartIndex = dgtScroll.Index})

        'Extend the headers
        DataGridViewExtenderizer.Extend(DGListaFormadores, definitionList)
    End Sub

    ''' <summary>
    ''' Clears the grid and rebuilds the extended headers on every call. The order of values in
    ''' Rows.Add (name, then Sala/FCT for years 1–3, then the totals) must match the cell indexes
    ''' 1–8 that ActualizaGrid writes.
    ''' </summary>
    Private Sub FillDGListaFormadores()
        If _Curso Is Nothing OrElse DGListaFormadores.Columns.Count = 0 Then Exit Sub

        Clear(DGListaFormadores)
        AddExtendedHeaders()

        txtFCT.Text = _FCT
        txtSalaEDesd.Text = _SalaDesd
        Dim formadores As List(Of DadosFormadorAccao) = (New FormadoresServices).GetListaFormadoresDoCurso(_Curso.Pk_Accao)

        For Each item As DadosFormadorAccao In formadores
            ' Only the shown values are rounded. The Tag keeps the raw DTO.
            Dim horasSalaAno1 As Double = UtilService.ArredondaParaExcelPOPH(item.horasSalaAno1)
            Dim horasFctAno1 As Double = UtilService.ArredondaParaExcelPOPH(item.horasFctAno1)
            Dim horasSalaAno2 As Double = UtilService.ArredondaParaExcelPOPH(item.horasSalaAno2)
            Dim horasFctAno2 As Double = UtilService.ArredondaParaExcelPOPH(item.horasFctAno2)
            Dim horasSalaAno3 As Double = UtilService.ArredondaParaExcelPOPH(item.horasSalaAno3)
            Dim horasFctAno3 As Double = UtilService.ArredondaParaExcelPOPH(item.horasFctAno3)
            Dim horasSalaTotal As Double = UtilService.ArredondaParaExcelPOPH(item.horasSalaTotal)
            Dim horasFctTotal As Double = UtilService.ArredondaParaExcelPOPH(item.horasFctTotal)

            DGListaFormadores.Rows.Add(
                        item.nomeFormador,
                        horasSalaAno1,
                        horasFctAno1,
                        horasSalaAno2,
                        horasFctAno2,
                        horasSalaAno3,
                        horasFctAno3,
                        horasSalaTotal,
                        horasFctTotal)

            ' The row's Tag holds the DTO that PreencheTotais, the double-click editor and
            ' ActualizaGrid rely on.
            LastRow(DGListaFormadores).Tag = item
        Next
        'ordina la grid
        DGListaFormadores.Sort(dgtFormador, System.ComponentModel.ListSortDirection.Ascending)

        PreencheTotais()
    End Sub

    ''' <summary>
    ''' Footer totals add the raw hours of each row's DTO, while the cells show values passed
    ''' through ArredondaParaExcelPOPH, so a footer can differ from the sum of the shown cells.
    ''' Column totals are built from the three per-year sums. For example, FCT hours of 10, 20
    ''' and 5 give 35,00.
    ''' </summary>
    Private Sub PreencheTotais()
        Dim totalSalaAno1 As Double = 0
        Dim totalFctAno1 As Double = 0
        Dim totalSalaAno2 As Double = 0
        Dim totalFctAno2 As Double = 0
        Dim totalSalaAno3 As Double = 0
        Dim totalFctAno3 As Double = 0
        For Each row As DataGridViewRow In DGListaFormadores.Rows
            Dim dados As DadosFormadorAccao = CType(row.Tag, DadosFormadorAccao)
            ' Rows without a DTO in their Tag add nothing to the totals.
            If dados Is Nothing Then Continue For
            totalSalaAno1 += dados.horasSalaAno1
            totalFctAno1 += dados.horasFctAno1
            totalSalaAno2 += dados.horasSalaAno2
            totalFctAno2 += dados.horasFctAno2
            totalSalaAno3 += dados.horasSalaAno3
            totalFctAno3 += dados.horasFctAno3
        Next
        txtTotalSalaAno1.Text = totalSalaAno1.ToString("N02")
        txtTotalFctAno1.Text = totalFctAno1.ToString("N02")
        txtTotalSalaAno2.Text = totalSalaAno2.ToString("N02")
        txtTotalFctAno2.Text = totalFctAno2.ToString("N02")
        ' The year-3 totals go into labels rather than text boxes, but ManageLocations places them
        ' in the same chain.
        lblTotalSalaAno3.Text = totalSalaAno3.ToString("N02")
        lblHorasFCTAno3.Text = totalFctAno3.ToString("N02")
        txtTotalFct.Text = (totalFctAno1 + totalFctAno2 + totalFctAno3).ToString("N02")
        txtTotalSala.Text = (totalSalaAno1 + totalSalaAno2 + totalSalaAno3).ToString("N02")
    End Sub

#End Region

#Region "Eventos"

    Private Sub TabFormadores_Load(sender As Object, e As EventArgs) Handles Me.Load
        ManageLocations()
    End Sub

    ''' <summary>
    ''' Chains the footer fields left to right, starting after the name column. For example, a grid
    ''' Left of 10 and a name column 200 wide put the first total at 210. Each field lines up only
    ''' if its width equals the width of its column.
    ''' </summary>
    Private Sub ManageLocations()
        txtTotalSalaAno1.Left = DGListaFormadores.Left + dgtFormador.Width
        txtTotalFctAno1.Left = txtTotalSalaAno1.Right
        txtTotalSalaAno2.Left = txtTotalFctAno1.Right
        txtTotalFctAno2.Left = txtTotalSalaAno2.Right
        lblTotalSalaAno3.Left = txtTotalFctAno2.Right
        lblHorasFCTAno3.Left = lblTotalSalaAno3.Right
        txtTotalSala.Left = lblHorasFCTAno3.Right
        txtTotalFct.Left = txtTotalSala.Right
    End Sub

    ''' <summary>
    ''' Each double-click creates a new dialog and links its change event to ActualizaGrid before
    ''' the modal ShowDialog.
    ''' </summary>
    Private Sub DGListaFormadores_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFormadores.CellDoubleClick
        If DGListaFormadores.CurrentRow Is Nothing Then Exit Sub
        Dim reg As DadosFormadorAccao = DGListaFormadores.CurrentRow.Tag
        Dim frm As New J_AlterarHorasFormacao
        frm.PopulateForm(reg, _Curso.Pk_Accao, True)
        AddHandler frm.HorasDeFormacaoAlteradas, AddressOf ActualizaGrid
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Finds every row whose DTO has the edited idFormador and swaps in the new DTO. It rewrites
    ''' cells 1–8 with rounded values and leaves the name cell as it is. PreencheTotais then
    ''' recomputes the footer from the updated Tags.
    ''' </summary>
    Private Sub ActualizaGrid(reg As DadosFormadorAccao)
        For Each item As DataGridViewRow In DGListaFormadores.Rows
            If CType(item.Tag, DadosFormadorAccao).idFormador = reg.idFormador Then
                item.Tag = reg
                Dim horasSalaAno1 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaAno1)
                Dim horasFctAno1 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctAno1)
                Dim horasSalaAno2 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaAno2)
                Dim horasFctAno2 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctAno2)
                Dim horasSalaAno3 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaAno3)
                Dim horasFctAno3 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctAno3)
                Dim horasSalaTotal As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaTotal)
                Dim horasFctTotal As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctTotal)

                item.Cells(1).Value = horasSalaAno1
                item.Cells(2).Value = horasFctAno1
                item.Cells(3).Value = horasSalaAno2
                item.Cells(4).Value = horasFctAno2
                item.Cells(5).Value = horasSalaAno3
                item.Cells(6).Value = horasFctAno3
                item.Cells(7).Value = horasSalaTotal
                item.Cells(8).Value = horasFctTotal

            End If
        Next
        PreencheTotais()
        DGListaFormadores.Update()
    End Sub

#End Region

   ''' <summary>
   ''' Keeps the footer lined up with the columns when the control's size changes.
   ''' </summary>
   Private Sub TabFormadores3Anos_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ManageLocations()
   End Sub
End Class
