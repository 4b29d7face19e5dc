' Shows, for one training action, the hours of each of its disciplines in a grid: approved,
' inserted, the three years of the project and the realized total, each split into normal and
' desdobrado hours. populateform stores the action and the current medida and then calls
' PreencheDGAccao, which rebuilds the grid, its group headers and the total labels under the
' columns. It then publishes the inserted-hour totals on the message bus. The insert, edit and
' delete actions all end by calling PreencheDGAccao again, so the grid is always rebuilt from the
' service and never patched in place. ManageLocations keeps the total labels lined up under their
' columns on load and on resize.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Bus
Imports ProjectosFSE.Web.Message
Imports ProjectosFSE.Dto

Partial Public Class TabCaracterizacao3Anos
    Inherits UserControlBase


    ''' <summary>
    ''' Set only in populateform from the session. AddExtendedHeaders reads it to choose a header
    ''' title, so populateform must run before the grid is filled.
    ''' </summary>
    Private _Medida As DAL.Medida
    ''' <summary>
    ''' The action whose disciplines are shown. PreencheDGAccao and the insert dialog read it, and
    ''' it is Nothing after populateform is given Nothing.
    ''' </summary>
    Private _accao As DAL.Accao

    ''' <summary>
    ''' Entry point for the tab. Button visibility is set before the null check, so it is updated
    ''' even when no action is given.
    ''' </summary>
    Sub populateform(ByVal ac As DAL.Accao)
        _accao = ac
        _Medida = SessionData.MedidaCorrente
        ' The button is only shown here, for medida key 1 without TemProfissional. For any other
        ' case this line leaves its visibility as it was.
        If SessionData.MedidaCorrente.Pk_Medida = 1 And Not ApplicationHelper.GetFromApplication.TemProfissional Then CmdInserirDadosAccao.Visible = True
        ' Hides the button for medida key 2 when TemCEF is set. The two lines test different keys,
        ' so they never both apply.
        If ApplicationHelper.GetFromApplication.TemCEF And SessionData.MedidaCorrente.Pk_Medida = 2 Then CmdInserirDadosAccao.Visible = False
        ' With no action the grid is emptied and nothing is published on the bus.
        If ac Is Nothing Then
            DGAccao.Clear()
            Exit Sub
        End If
        ' Filling needs the active project, because AddExtendedHeaders takes the year headers from
        ' its dates.
        If SessionData.ProjectoActivo IsNot Nothing Then
            PreencheDGAccao()
            Styler.ForceApply(Me)
        End If
    End Sub


    Private Sub AddExtendedHeaders()
        Dim inserido As String = "Inserido Profissional"
        ' Medida key 2 gives "Inserido CEF", keys 4 and 9 give "Inserido EFA", and any other key
        ' keeps "Inserido Profissional".
        If _Medida.Pk_Medida = 2 Then inserido = "Inserido CEF"
        If _Medida.Pk_Medida = 4 Then inserido = "Inserido EFA"
        If _Medida.Pk_Medida = 9 Then inserido = "Inserido EFA"
        Dim addedHeaders As New List(Of DataGridViewExtenderizer.Header)
        ' Each header spans two columns: one for normal hours and one for desdobrado hours. This
        ' first one sits untitled over the name and T/P columns.
        addedHeaders.Add(New DataGridViewExtenderizer.Header With {
                        .Title = "",
                         .ColSpan = 2,
                         .StartIndex = col1.Index
                        })
        addedHeaders.Add(New DataGridViewExtenderizer.Header With {
                         .Title = "Aprovado",
                         .ColSpan = 2,
                         .StartIndex = col3.Index
                        })
        addedHeaders.Add(New DataGridViewExtenderizer.Header With {
                         .Title = inserido,
                         .ColSpan = 2,
                         .StartIndex = col5.Index
                        })
        ' The year headers are the project's start year, the start year plus one, and the end
        ' year. A project starting in year Y gets Y, Y+1 and its end year.
        addedHeaders.Add(New DataGridViewExtenderizer.Header With {
                         .Title = CStr(SessionData.ProjectoActivo.DataInicio.Year),
                         .ColSpan = 2,
                         .StartIndex = col7.Index
                        })
        addedHeaders.Add(New DataGridViewExtenderizer.Header With {
                         .Title = CStr(SessionData.ProjectoActivo.DataInicio.Year + 1),
                         .ColSpan = 2,
                         .StartIndex = col9.Index
                        })
        addedHeaders.Add(New DataGridViewExtenderizer.Header With {
                         .Title = CStr(SessionData.ProjectoActivo.DataFim.Year),
                         .ColSpan = 2,
                         .StartIndex = col11.Index
                        })
        addedHeaders.Add(New DataGridViewExtenderizer.Header With {
                         .Title = "Realizado Total",
                         .ColSpan = 2,
                         .StartIndex = col13.Index
                        })
        ' The headers are rebuilt on every fill, right after DGAccao.Clear.
        DataGridViewExtenderizer.Extend(DGAccao, addedHeaders)
    End Sub

    Private Sub PreencheDGAccao()
        If _accao Is Nothing Then Exit Sub
        ' A grid with no columns yet is left untouched.
        If DGAccao.Columns.Count = 0 Then Exit Sub
        DGAccao.Clear()
        AddExtendedHeaders()

        ' These three integer totals feed only the bus message. The Double totals feed the labels.
        Dim totalHorasDesd As Integer = 0
        Dim totalHorasNormais As Integer = 0
        Dim totalHorasCEF As Integer = 0
        Dim totalAprovadoNormal As Double = 0
        Dim totalAprovadoDesdobrado As Double = 0
        Dim totalInseridoProfNormal As Double = 0
        Dim totalInseridoProfDesdobrado As Double = 0
        Dim totalAno1Normal As Double = 0
        Dim totalAno1Desdobrado As Double = 0
        Dim totalAno2Normal As Double = 0
        Dim totalAno2Desdobrado As Double = 0
        Dim totalAno3Normal As Double = 0
        Dim totalAno3Desdobrado As Double = 0
        Dim totalNormal As Double = 0
        Dim totalDesd As Double = 0

        For Each disciplinadaAccao As DAL.DisciplinaDaAccao In (New DAL.AccoesServices).GetAllDisciplina(_accao.Pk_Accao)

            ' Rows with discipline key 0 are neither shown nor counted in any total.
            If disciplinadaAccao.Fk_Disciplina = 0 Then Continue For
            Dim ofertaCurricular = disciplinadaAccao.Fk_OfertaCurricular
            Dim disciplinatp As String = ""
            ' TP 1 shows "T", TP 2 shows "P", and any other value leaves the cell blank.
            If Utils.CDouble(disciplinadaAccao.TP) = 1 Then
                disciplinatp = "T"
            ElseIf Utils.CDouble(disciplinadaAccao.TP) = 2 Then
                disciplinatp = "P"
            End If
            'Disciplinas de CEF não contam para os totais
            If disciplinadaAccao.Fk_Disciplina <> &H143 Then 'CEF
                ' Example: a discipline with 10 normal and 4 desdobrado inserted hours adds 10 and
                ' 4 here. A CEF discipline with 3 and 2 adds 5 to totalHorasCEF instead. The split
                ' applies only to the bus totals: the inserted-hour labels below still count both.
                totalHorasDesd += disciplinadaAccao.DesdobradoInseridoProfissional
                totalHorasNormais += disciplinadaAccao.NormalInseridoProfissional
            Else
                totalHorasCEF += disciplinadaAccao.DesdobradoInseridoProfissional + disciplinadaAccao.NormalInseridoProfissional
            End If
            totalAprovadoNormal += disciplinadaAccao.NormalAprovado
            totalAprovadoDesdobrado += disciplinadaAccao.DesdobradoAprovado
            totalInseridoProfNormal += disciplinadaAccao.NormalInseridoProfissional
            totalInseridoProfDesdobrado += disciplinadaAccao.DesdobradoInseridoProfissional
            totalAno1Normal += disciplinadaAccao.Normal1Semestre
            totalAno1Desdobrado += disciplinadaAccao.Desdobrado1Semestre
            totalAno2Normal += disciplinadaAccao.Normal2Semestre
            totalAno2Desdobrado += disciplinadaAccao.Desdobrado2Semestre
            totalAno3Normal += disciplinadaAccao.Normal3Semestre
            totalAno3Desdobrado += disciplinadaAccao.Desdobrado3Semestre

            'totais
            totalNormal += disciplinadaAccao.TotalNormal
            totalDesd += disciplinadaAccao.TotalDesd
            ' The fourteen values follow the column order: name, T/P, then a normal and desdobrado
            ' pair for approved, inserted, year 1, year 2, year 3 and total.
            DGAccao.Rows.Add(disciplinadaAccao.NomeExtenso, disciplinatp,
                             disciplinadaAccao.NormalAprovado,
                             disciplinadaAccao.DesdobradoAprovado,
                             disciplinadaAccao.NormalInseridoProfissional,
                             disciplinadaAccao.DesdobradoInseridoProfissional,
                             disciplinadaAccao.Normal1Semestre,
                             disciplinadaAccao.Desdobrado1Semestre,
                             disciplinadaAccao.Normal2Semestre,
                             disciplinadaAccao.Desdobrado2Semestre,
                             disciplinadaAccao.Normal3Semestre,
                             disciplinadaAccao.Desdobrado3Semestre,
                             disciplinadaAccao.TotalNormal,
                             disciplinadaAccao.TotalDesd)
            ' The tag holds the DisciplinaDaAccao that the double-click and delete handlers read
            ' back.
            DGAccao.LastRow.Tag = disciplinadaAccao
        Next
        ' Each total is rounded to two decimals before being shown, so 7.456 appears as 7.46.
        lblAprovadoNormal.Text = Math.Round(totalAprovadoNormal, 2)
        lblAprovadoDesd.Text = Math.Round(totalAprovadoDesdobrado, 2)
        lblInseridoNormal.Text = Math.Round(totalInseridoProfNormal, 2)
        lblInseridoDesd.Text = Math.Round(totalInseridoProfDesdobrado, 2)
        lblAno1Normal.Text = Math.Round(totalAno1Normal, 2)
        lblAno1Desd.Text = Math.Round(totalAno1Desdobrado, 2)
        lblAno2Normal.Text = Math.Round(totalAno2Normal, 2)
        lblAno2Desd.Text = Math.Round(totalAno2Desdobrado, 2)
        lblAno3Normal.Text = Math.Round(totalAno3Normal, 2)
        lblAno3Desd.Text = Math.Round(totalAno3Desdobrado, 2)
        lblTotalNormal.Text = Math.Round(totalNormal, 2)
        lblTotalDesd.Text = Math.Round(totalDesd, 2)
        ' Published after every rebuild, carrying the session id, the CEF hours, and the normal
        ' plus desdobrado hours of the other disciplines. With the example above it sends 5 and
        ' 14.
        WeakReferenceBus.Instance.Publish(Of HorasPlanoFormacao)(New HorasPlanoFormacao(SessionId, totalHorasCEF, (totalHorasDesd + totalHorasNormais)))
    End Sub

    Private Sub cmdinserirdadosaccao_click(sender As Object, e As EventArgs) Handles CmdInserirDadosAccao.Click
        ' Opens the insert dialog for the current action.
        Dim fin As New J_InsereDisciplinaNaoOficial
        fin.PopulateForm(_accao)
        ' The grid is refilled when the dialog is disposed, whether or not anything was saved.
        AddHandler fin.Disposed, AddressOf PreencheDGAccao
        fin.ShowDialog()
    End Sub

    ''' <summary>
    ''' When idDisciplina is 0 this appends a new row tagged with the view. Otherwise it overwrites
    ''' the first row whose tagged view has the same idDisciplina and stops there.
    ''' </summary>
    Private Sub refreshdadosaccao(ByVal elemento As DisciplinaView)
        If elemento.idDisciplina = 0 Then
            DGAccao.Rows.Add(elemento.NomeDisciplina, elemento.DisciplinaTeoricaOuPratica,
                             elemento.HorasNormalAprovadas,
                             elemento.HorasDesdAprovadas,
                             elemento.HorasNormalInseridasProfissional,
                             elemento.HorasDesdInseridasProfissional,
                             elemento.HorasNormalRealizadasAno1,
                             elemento.HorasDesdRealizadasAno1,
                             elemento.HorasNormalRealizadasAno2,
                             elemento.HorasDesdRealizadasAno2,
                             elemento.HorasNormalRealizadasTotal,
                             elemento.HorasDesdRealizadasTotal)
            DGAccao.LastRow.Tag = elemento
        Else
            For Each gr As DataGridViewRow In DGAccao.Rows
                Dim itm As DisciplinaView = gr.Tag
                If elemento.idDisciplina = itm.idDisciplina Then
                    gr.SetValues(elemento.NomeDisciplina, elemento.DisciplinaTeoricaOuPratica,
                                 elemento.HorasNormalAprovadas,
                                 elemento.HorasDesdAprovadas,
                                 elemento.HorasNormalInseridasProfissional,
                                 elemento.HorasDesdInseridasProfissional,
                                 elemento.HorasNormalRealizadasAno1,
                                 elemento.HorasDesdRealizadasAno1,
                                 elemento.HorasNormalRealizadasAno2,
                                 elemento.HorasDesdRealizadasAno2,
                                 elemento.HorasNormalRealizadasTotal,
                                 elemento.HorasDesdRealizadasTotal)
                    gr.Tag = elemento
                    Exit For
                End If
            Next
        End If
    End Sub


    Private Sub tabcaracterizacao_load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Labels are positioned once the control is loaded, when column widths are known.
        ManageLocations()
    End Sub

    Private Sub ManageLocations()
        ' Each total label takes the width of the column it sits under. The approved desdobrado
        ' column is dgtDesd and not col4.
        lblAprovadoNormal.Width = col3.Width
        lblAprovadoDesd.Width = dgtDesd.Width
        lblInseridoNormal.Width = col5.Width
        lblInseridoDesd.Width = col6.Width
        lblAno1Normal.Width = col7.Width
        lblAno1Desd.Width = col8.Width
        lblAno2Normal.Width = col9.Width
        lblAno2Desd.Width = col10.Width
        lblAno3Normal.Width = col11.Width
        lblAno3Desd.Width = col12.Width
        lblTotalNormal.Width = col13.Width
        lblTotalDesd.Width = col14.Width

        ' lblTotal ends 10 pixels before the first total column. With DGAccao.Left 10, col1 200,
        ' col2 40 and a label width of 60, its Left is 180, and lblAprovadoNormal starts at 250.
        lblTotal.Left = DGAccao.Left + col1.Width + col2.Width - lblTotal.Width - 10
        ' Each label's Left is the grid's Left plus the widths of all the columns before its own.
        ' A new column must be added to every later sum.
        lblAprovadoNormal.Left = DGAccao.Left + col1.Width + col2.Width
        lblAprovadoDesd.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width
        lblInseridoNormal.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width
        lblInseridoDesd.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width
        lblAno1Normal.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width
        lblAno1Desd.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width + col7.Width
        lblAno2Normal.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width + col7.Width + col8.Width
        lblAno2Desd.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width + col7.Width + col8.Width + col9.Width
        lblAno3Normal.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width + col7.Width + col8.Width + col9.Width + col10.Width
        lblAno3Desd.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width + col7.Width + col8.Width + col9.Width + col10.Width + col11.Width
        lblTotalNormal.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width + col7.Width + col8.Width + col9.Width + col10.Width + col11.Width + col12.Width
        lblTotalDesd.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width + col7.Width + col8.Width + col9.Width + col10.Width + col11.Width + col12.Width + col13.Width
    End Sub

    Private Sub dgaccao_celldoubleclick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAccao.CellDoubleClick
        ' Without a selected row there is no tagged discipline to edit.
        If DGAccao.CurrentRow Is Nothing Then Exit Sub
        Dim currentColumnName As String = If(e.ColumnIndex >= 0, DGAccao.Columns(e.ColumnIndex).Name, "")
        ' Uses the current row rather than e.RowIndex, so the row that was clicked must also be
        ' the current row.
        Dim dadoAccao As DAL.DisciplinaDaAccao = DGAccao.CurrentRow.Tag
        Dim fin As New J_InsereAprovado
        fin.PopulateForm(dadoAccao)
        ' The grid is refilled only when the dialog raises Guardou, not when it is simply closed.
        AddHandler fin.Guardou, AddressOf PreencheDGAccao
        fin.ShowDialog()
    End Sub


    Private Sub CmdApagar_Click(sender As Object, e As EventArgs) Handles CmdApagar.Click
        If DGAccao.CurrentRow Is Nothing Then
            ' Deletion needs a selected row, so the user is warned and nothing is asked.
            MyMsg.W("Tem que selecionar uma disciplina antes de tentar apagar.")
            Exit Sub
        End If
        ' ApagaDisciplina runs only if the user answers yes.
        MyMsg.YN("Deseja apagar esta disciplina?", AddressOf ApagaDisciplina)
    End Sub

    Private Sub ApagaDisciplina()
        ' The current row is read when the confirmation callback runs, not when the button was
        ' clicked.
        Dim gr As DataGridViewRow = DGAccao.CurrentRow
        Dim itm As DAL.DisciplinaDaAccao = gr.Tag
        Dim srv As New DAL.AccoesServices
        ' Deletes the record by its primary key before the row leaves the grid.
        srv.DeleteDisciplina(itm.Pk_DisciplinaDaAccao)
        DGAccao.Rows.Remove(gr)
        DGAccao.Update()
        ' The full refill recomputes the labels and publishes new bus totals, which removing the
        ' row alone would not do.
        PreencheDGAccao()
    End Sub

    Private Sub TabCaracterizacao3Anos_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Column positions change with the control's size, so the labels are realigned.
        ManageLocations()
    End Sub
End Class
