' Shows, for one course, a grid with one row per trainer and that trainer's sala and FCT hours for
' four project years plus totals, with footer boxes holding the column sums. PopulateForm stores
' the course and calls FillDGListaFormadores. That method rebuilds the grouped headers and the
' rows, then calls PreencheTotais. Each row's Tag keeps the unrounded DadosFormadorAccao. The
' totals, the edit dialog and ActualizaGrid all read that Tag. Load and Resize call
' ManageLocations so the footer boxes line up under the grid columns.
#Region "Imports Statements"

Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto

#End Region

Public Class TabFormadores4Anos : Inherits UserControlBase
#Region "Private Attributes"

    ''' <summary>
    ''' The course whose trainers are listed. The double-click handler also reads it to pass
    ''' Pk_Accao to the edit dialog.
    ''' </summary>
    Private _Curso As Accao
    Private _ProjectoActivo As Projecto
    Private _SalaDesd As Double
    Private _FCT As Double

#End Region

    ''' <summary>
    ''' Entry point for the tab. The order matters: the course is stored before any guard, so a
    ''' later fill or edit uses it even when the method returns early.
    ''' </summary>
    Public Sub PopulateForm(ByVal ac As Accao)
        _Curso = ac
        _ProjectoActivo = New ProjectosServices().GetProjectoActivo(SessionData.MedidaCorrente)
        ' With no active project in the session, the method returns before touching the grid, so
        ' earlier content stays. AddExtendedHeaders reads the project's dates, so it must not run
        ' without one.
        If SessionData.ProjectoActivo Is Nothing Then Return
        If ac Is Nothing Then
            Me.DGListaFormadores.Clear()
            Return
        End If
        FillDGListaFormadores()
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
    End Sub

    ''' <summary>
    ''' Builds the group captions that span pairs of columns, placed by each column's Index. With a
    ''' project from 2020 to 2023, the year headings are 2020, 2021, 2022 and 2023. The fourth
    ''' heading always comes from DataFim, even when that year is not the start year plus three.
    ''' </summary>
    Private Sub AddExtendedHeaders()
        Dim headers = New List(Of DataGridViewExtenderizer.Header) From {
             New DataGridViewExtenderizer.Header With {
                .Title = "",
                .ColSpan = 1,
                .StartIndex = Me.dgtFormador.Index
            },
            New DataGridViewExtenderizer.Header With {
                .Title = SessionData.ProjectoActivo.DataInicio.Year,
                .ColSpan = 2,
                .StartIndex = Me.col2.Index
            },
            New DataGridViewExtenderizer.Header With {
                .Title = SessionData.ProjectoActivo.DataInicio.Year + 1,
                .ColSpan = 2,
                .StartIndex = Me.col4.Index
            },
             New DataGridViewExtenderizer.Header With {
                .Title = SessionData.ProjectoActivo.DataInicio.Year + 2,
                .ColSpan = 2,
                .StartIndex = Me.col6.Index
            },
             New DataGridViewExtenderizer.Header With {
                .Title = SessionData.ProjectoActivo.DataFim.Year,
                .ColSpan = 2,
                .StartIndex = Me.col8.Index
            },
            New DataGridViewExtenderizer.Header With {
                .Title = "Total",
                .ColSpan = 2,
                .StartIndex = Me.col10.Index
            },
             New DataGridViewExtenderizer.Header With {
                .Title = "",
                .ColSpan = 1,
                .StartIndex = Me.dgtScroll.Index
            }
        }

        DataGridViewExtenderizer.Extend(Me.DGListaFormadores, headers)
    End Sub

    Private Sub FillDGListaFormadores()
        ' Returns without clearing when there is no course or the grid has no columns yet.
        If _Curso Is Nothing OrElse DGListaFormadores.Columns.Count = 0 Then Return

        ' Clearing before adding the headers and rows keeps repeated calls from piling up
        ' duplicate rows.
        Me.DGListaFormadores.Clear()
        AddExtendedHeaders()
        Me.txtFCT.Text = _FCT
        Me.txtSalaEDesd.Text = _SalaDesd

        Dim lista = New FormadoresServices().GetListaFormadoresDoCurso(_Curso.Pk_Accao)

        For Each fc In lista
            ' Only the displayed cell values are rounded with ArredondaParaExcelPOPH. The
            ' unrounded DTO stays available through the row's Tag.
            Dim _horasSalaAno1 As Double = UtilService.ArredondaParaExcelPOPH(fc.horasSalaAno1)
            Dim _horasFctAno1 As Double = UtilService.ArredondaParaExcelPOPH(fc.horasFctAno1)
            Dim _horasSalaAno2 As Double = UtilService.ArredondaParaExcelPOPH(fc.horasSalaAno2)
            Dim _horasFctAno2 As Double = UtilService.ArredondaParaExcelPOPH(fc.horasFctAno2)

            Dim _horasSalaAno3 As Double = UtilService.ArredondaParaExcelPOPH(fc.horasSalaAno3)
            Dim _horasFctAno3 As Double = UtilService.ArredondaParaExcelPOPH(fc.horasFctAno3)
            Dim _horasSalaAno4 As Double = UtilService.ArredondaParaExcelPOPH(fc.horasSalaAno4)
            Dim _horasFctAno4 As Double = UtilService.ArredondaParaExcelPOPH(fc.horasFctAno4)

            Dim _horasSalaTotal As Double = UtilService.ArredondaParaExcelPOPH(fc.horasSalaTotal)
            Dim _horasFctTotal As Double = UtilService.ArredondaParaExcelPOPH(fc.horasFctTotal)

            ' The array order must match the grid's column order: name first, then sala/FCT pairs
            ' for years 1 to 4, then the two totals.
            Me.DGListaFormadores.Rows.Add(New Object() {fc.nomeFormador,
                                                        _horasSalaAno1,
                                                        _horasFctAno1,
                                                        _horasSalaAno2,
                                                        _horasFctAno2,
                                                        _horasSalaAno3,
                                                        _horasFctAno3,
                                                        _horasSalaAno4,
                                                        _horasFctAno4,
                                                        _horasSalaTotal,
                                                        _horasFctTotal
                                                       })

            ' The Tag is the link to the data. PreencheTotais, the double-click handler and
            ' ActualizaGrid all cast it back to DadosFormadorAccao.
            Me.DGListaFormadores.LastRow.Tag = fc
        Next

        ' Sorting happens after every row is added. Each row's Tag moves with it, so the rows and
        ' their DTOs stay paired.
        Me.DGListaFormadores.Sort(dgtFormador, System.ComponentModel.ListSortDirection.Ascending)
        PreencheTotais()
    End Sub

    ''' <summary>
    ''' The footer totals add the unrounded hours of each row's DTO, so they can differ from the
    ''' sum of the rounded values shown in the cells. The footer grand totals are the sums of the
    ''' four yearly totals, not of the per-trainer total columns.
    ''' </summary>
    Private Sub PreencheTotais()
        Dim totalSalaAno1 As Double = 0
        Dim totalFCTAno1 As Double = 0
        Dim totalSalaAno2 As Double = 0
        Dim totalFCTAno2 As Double = 0
        Dim totalSalaAno3 As Double = 0
        Dim totalFCTAno3 As Double = 0
        Dim totalSalaAno4 As Double = 0
        Dim totalFCTAno4 As Double = 0
        ' Each row contributes its DTO hours. Two rows with 1.004 and 2.004 sum to 3.008 and show
        ' as "3.01" with the "N02" format, using the current culture's separators.
        For Each row As DataGridViewRow In Me.DGListaFormadores.Rows
            Dim fc = CType(row.Tag, DadosFormadorAccao)
            totalSalaAno1 += fc.horasSalaAno1
            totalFCTAno1 += fc.horasFctAno1
            totalSalaAno2 += fc.horasSalaAno2
            totalFCTAno2 += fc.horasFctAno2
            totalSalaAno3 += fc.horasSalaAno3
            totalFCTAno3 += fc.horasFctAno3
            totalSalaAno4 += fc.horasSalaAno4
            totalFCTAno4 += fc.horasFctAno4
        Next
        Me.txtTotalSalaAno1.Text = totalSalaAno1.ToString("N02")
        Me.txtTotalFctAno1.Text = totalFCTAno1.ToString("N02")
        Me.txtTotalSalaAno2.Text = totalSalaAno2.ToString("N02")
        Me.txtTotalFctAno2.Text = totalFCTAno2.ToString("N02")
        Me.lblTotalSalaAno3.Text = totalSalaAno3.ToString("N02")
        Me.lblHorasFCTAno3.Text = totalFCTAno3.ToString("N02")
        Me.lblTotalSalaAno4.Text = totalSalaAno4.ToString("N02")
        Me.lblHorasFCTAno4.Text = totalFCTAno4.ToString("N02")
        ' Both grand totals are summed across the four yearly totals already computed above.
        Me.txtTotalFct.Text = (totalFCTAno1 + totalFCTAno2 + totalFCTAno3 + totalFCTAno4).ToString("N02")
        Me.txtTotalSala.Text = (totalSalaAno1 + totalSalaAno2 + totalSalaAno3 + totalSalaAno4).ToString("N02")
    End Sub

    Private Sub TabFormadores_Load(sender As Object, e As EventArgs) Handles Me.Load
        ManageLocations()
    End Sub

    ''' <summary>
    ''' Chains the footer boxes left to right, starting just after the trainer-name column. Each box
    ''' starts at the previous box's Right, so alignment holds only while each box is as wide as the
    ''' column above it.
    ''' </summary>
    Private Sub ManageLocations()
        Me.txtTotalSalaAno1.Left = Me.DGListaFormadores.Left + Me.dgtFormador.Width
        Me.txtTotalFctAno1.Left = Me.txtTotalSalaAno1.Right
        Me.txtTotalSalaAno2.Left = Me.txtTotalFctAno1.Right
        Me.txtTotalFctAno2.Left = Me.txtTotalSalaAno2.Right
        Me.lblTotalSalaAno3.Left = Me.txtTotalFctAno2.Right
        Me.lblHorasFCTAno3.Left = Me.lblTotalSalaAno3.Right
        Me.lblTotalSalaAno4.Left = Me.lblHorasFCTAno3.Right
        Me.lblHorasFCTAno4.Left = Me.lblTotalSalaAno4.Right
        Me.txtTotalSala.Left = Me.lblHorasFCTAno4.Right
        Me.txtTotalFct.Left = Me.txtTotalSala.Right
    End Sub

    Private Sub DGListaFormadores_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFormadores.CellDoubleClick

        ' A double-click with no current row does nothing.
        If DGListaFormadores.CurrentRow Is Nothing Then Return
        Dim dto = CType(DGListaFormadores.CurrentRow.Tag, DadosFormadorAccao)

        ' The handler is attached before the modal ShowDialog, so an HorasDeFormacaoAlteradas
        ' event raised while the dialog is open reaches ActualizaGrid. A new form and handler are
        ' created on each double-click.
        Dim frm As New J_AlterarHorasFormacao
        frm.PopulateForm(dto, _Curso.Pk_Accao, True)
        AddHandler frm.HorasDeFormacaoAlteradas, AddressOf ActualizaGrid
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Matches rows by idFormador and replaces both the Tag and the displayed hours with the new
    ''' DTO. A duplicate id updates every matching row. With no match, the grid is unchanged and
    ''' only the totals are recomputed. The name cell is not rewritten, and the grid is not sorted
    ''' again.
    ''' </summary>
    Private Sub ActualizaGrid(reg As DadosFormadorAccao)
        For Each row As DataGridViewRow In Me.DGListaFormadores.Rows
            Dim fc = CType(row.Tag, DadosFormadorAccao)
            If fc.idFormador = reg.idFormador Then
                row.Tag = reg

                Dim _horasSalaAno1 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaAno1)
                Dim _horasFctAno1 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctAno1)
                Dim _horasSalaAno2 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaAno2)
                Dim _horasFctAno2 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctAno2)

                Dim _horasSalaAno3 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaAno3)
                Dim _horasFctAno3 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctAno3)
                Dim _horasSalaAno4 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaAno4)
                Dim _horasFctAno4 As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctAno4)

                Dim _horasSalaTotal As Double = UtilService.ArredondaParaExcelPOPH(reg.horasSalaTotal)
                Dim _horasFctTotal As Double = UtilService.ArredondaParaExcelPOPH(reg.horasFctTotal)

                ' These cell indices follow the Designer column order: dgtFormador is 0, col2 to
                ' col11 are 1 to 10, and dgtScroll comes last with no value. The Rows.Add array in
                ' FillDGListaFormadores relies on the same order.
                row.Cells(1).Value = _horasSalaAno1
                row.Cells(2).Value = _horasFctAno1
                row.Cells(3).Value = _horasSalaAno2
                row.Cells(4).Value = _horasFctAno2

                row.Cells(5).Value = _horasSalaAno3
                row.Cells(6).Value = _horasFctAno3
                row.Cells(7).Value = _horasSalaAno4
                row.Cells(8).Value = _horasFctAno4

                row.Cells(9).Value = _horasSalaTotal
                row.Cells(10).Value = _horasFctTotal
            End If
        Next
        ' Totals are recomputed from the Tags, so the replaced DTO's unrounded hours are included.
        PreencheTotais()
        DGListaFormadores.Update()
    End Sub

    Private Sub TabFormadores4Anos_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ManageLocations()
    End Sub

End Class
