' Shows a grid of the subjects of one action, with approved, inserted and per-year hour counts
' split into normal and split hours, plus a row of total labels aligned under the grid columns.
' populateform stores the action and measure, sets whether the insert button is visible, and calls
' PreencheDGAccao. PreencheDGAccao rebuilds the rows from AccoesServices, sums every numeric
' column into the labels, and publishes the inserted-hour totals on the WeakReferenceBus. The
' insert, edit and delete actions each finish by calling PreencheDGAccao again, so the grid and
' the totals are always rebuilt from storage. ManageLocations recomputes the label positions on
' load and on every resize.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto

Public Class TabCaracterizacao4Anos : Inherits UserControlBase

    ''' <summary>
    ''' Measure taken from the session when populateform runs; AddExtendedHeaders picks the third
    ''' header title from its key, so populateform must run before the grid is filled.
    ''' </summary>
    Private _Medida As Medida
    ''' <summary>
    ''' Action whose subjects are listed; PreencheDGAccao does nothing while it is Nothing, and the
    ''' insert dialog receives it.
    ''' </summary>
    Private _accao As Accao

    ''' <summary>
    ''' Entry point; the insert button's visibility is changed only for measure keys 1 and 2,
    ''' otherwise it keeps whatever state it already had.
    ''' </summary>
    Public Sub populateform(ac As Accao)
        _accao = ac
        _Medida = SessionData.MedidaCorrente
        ' For key 1 the button is shown only when the application flag TemProfissional is off; the
        ' key 2 check below can hide it when TemCEF is set.
        If (SessionData.MedidaCorrente.Pk_Medida = 1 And Not ApplicationHelper.GetFromApplication.TemProfissional) Then
            CmdInserirDadosAccao.Visible = True
        End If

        If ApplicationHelper.GetFromApplication.TemCEF And SessionData.MedidaCorrente.Pk_Medida = 2 Then
            CmdInserirDadosAccao.Visible = False
        End If

        ' The grid is filled only when both an action and an active project exist, because the
        ' year headers read the project's start and end dates.
        If Not ac Is Nothing Then
            If Not SessionData.ProjectoActivo Is Nothing Then
                PreencheDGAccao()
                Styler.ForceApply(Me)
            End If
        Else
            DGAccao.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Builds two-column group headers over the grid; each header starts at a column's Index and
    ''' spans that column and the next one.
    ''' </summary>
    Private Sub AddExtendedHeaders()
        Dim sHeaderInseridoProfissional As String = "Inserido Profissional"
        ' The default title applies to every key except 2, 4 and 9; keys 4 and 9 share the same
        ' title.
        If _Medida.Pk_Medida = 2 Then
            sHeaderInseridoProfissional = "Inserido CEF"
        End If
        If _Medida.Pk_Medida = 4 Then
            sHeaderInseridoProfissional = "Inserido EFA"
        End If
        If _Medida.Pk_Medida = 9 Then
            sHeaderInseridoProfissional = "Inserido EFA"
        End If
        Dim s As New List(Of DataGridViewExtenderizer.Header)
        s.Add(New DataGridViewExtenderizer.Header With {.Title = "", .ColSpan = 2, .StartIndex = col1.Index})
        s.Add(New DataGridViewExtenderizer.Header With {.Title = "Aprovado", .ColSpan = 2, .StartIndex = col3.Index})
        s.Add(New DataGridViewExtenderizer.Header With {.Title = sHeaderInseridoProfissional, .ColSpan = 2, .StartIndex = col5.Index})
        ' Integer years are assigned to the String Title; for start year Y the four headers read
        ' Y, Y+1, Y+2 and then the end year, which is taken from DataFim rather than computed as
        ' Y+3.
        s.Add(New DataGridViewExtenderizer.Header With {.Title = SessionData.ProjectoActivo.DataInicio.Year, .ColSpan = 2, .StartIndex = col7.Index})
        s.Add(New DataGridViewExtenderizer.Header With {.Title = SessionData.ProjectoActivo.DataInicio.Year + 1, .ColSpan = 2, .StartIndex = col9.Index})
        s.Add(New DataGridViewExtenderizer.Header With {.Title = SessionData.ProjectoActivo.DataInicio.Year + 2, .ColSpan = 2, .StartIndex = col11.Index})
        s.Add(New DataGridViewExtenderizer.Header With {.Title = SessionData.ProjectoActivo.DataFim.Year, .ColSpan = 2, .StartIndex = col13.Index})
        s.Add(New DataGridViewExtenderizer.Header With {.Title = "Realizado Total", .ColSpan = 2, .StartIndex = col15.Index})
        DataGridViewExtenderizer.Extend(DGAccao, s)
    End Sub

    Private Sub PreencheDGAccao()
        If Not _accao Is Nothing Then
            ' With no columns defined, headers and rows cannot be placed, so nothing is rebuilt.
            If DGAccao.Columns.Count = 0 Then
                Return
            End If

            AddExtendedHeaders()
            DGAccao.Clear()

            ' The three Integer counters feed the bus message; the Double counters feed the total
            ' labels.
            Dim cntInseridoNormProf As Integer = 0
            Dim cntInseridoDesdProf As Integer = 0
            Dim cntInseridoNormCEF As Integer = 0
            Dim cntNormAp As Double = 0
            Dim cntDesAp As Double = 0
            Dim cntNormInsProf As Double = 0
            Dim cntDesInsProf As Double = 0
            Dim cntNorm1 As Double = 0
            Dim cntDesd1 As Double = 0
            Dim cntNorm2 As Double = 0
            Dim cntDesd2 As Double = 0
            Dim cntNorm3 As Double = 0
            Dim cntDesd3 As Double = 0
            Dim cntNorm4 As Double = 0
            Dim cntDesd4 As Double = 0
            Dim cntTotalNormal As Double = 0
            Dim cntTotalDesd As Double = 0

            For Each ad As DisciplinaDaAccao In New AccoesServices().GetAllDisciplina(_accao.Pk_Accao)
                ' Records with subject key 0 produce neither a row nor any contribution to the
                ' totals.
                If ad.Fk_Disciplina <> 0 Then
                    Dim uc As Integer = ad.Fk_OfertaCurricular

                    Dim tptp As String = ""
                    ' TP 1 is shown as "T", TP 2 as "P", and any other value as an empty cell.
                    If Utils.CDouble(ad.TP) = 1 Then
                        tptp = "T"
                    ElseIf Utils.CDouble(ad.TP) = 2 Then
                        tptp = "P"
                    End If
                    ' Inserted hours of subject 323 are counted apart from those of every other
                    ' subject; the label totals below still include all subjects.
                    If ad.Fk_Disciplina = 323 Then
                        cntInseridoNormCEF = cntInseridoNormCEF + (ad.DesdobradoInseridoProfissional + ad.NormalInseridoProfissional)
                    Else
                        cntInseridoDesdProf += ad.DesdobradoInseridoProfissional
                        cntInseridoNormProf += ad.NormalInseridoProfissional
                    End If
                    cntNormAp = cntNormAp + ad.NormalAprovado
                    cntDesAp = cntDesAp + ad.DesdobradoAprovado
                    cntNormInsProf = cntNormInsProf + ad.NormalInseridoProfissional
                    cntDesInsProf = cntDesInsProf + ad.DesdobradoInseridoProfissional
                    cntNorm1 = cntNorm1 + ad.Normal1Semestre
                    cntDesd1 = cntDesd1 + ad.Desdobrado1Semestre
                    cntNorm2 = cntNorm2 + ad.Normal2Semestre
                    cntDesd2 = cntDesd2 + ad.Desdobrado2Semestre
                    cntNorm3 = cntNorm3 + ad.Normal3Semestre
                    cntDesd3 = cntDesd3 + ad.Desdobrado3Semestre
                    cntNorm4 = cntNorm4 + ad.Normal4Semestre
                    cntDesd4 = cntDesd4 + ad.Desdobrado4Semestre
                    cntTotalNormal = cntTotalNormal + ad.TotalNormal
                    cntTotalDesd = cntTotalDesd + ad.TotalDesd

                    ' Sixteen values, in the same order as the grid columns col1 to col16; the
                    ' record is kept in the row Tag so that the edit and delete handlers can read
                    ' it.
                    DGAccao.Rows.Add(ad.NomeExtenso, tptp, ad.NormalAprovado, ad.DesdobradoAprovado, ad.NormalInseridoProfissional, ad.DesdobradoInseridoProfissional, ad.Normal1Semestre, ad.Desdobrado1Semestre, ad.Normal2Semestre, ad.Desdobrado2Semestre, ad.Normal3Semestre, ad.Desdobrado3Semestre, ad.Normal4Semestre, ad.Desdobrado4Semestre, ad.TotalNormal, ad.TotalDesd)
                    DGAccao.LastRow.Tag = ad
                End If
            Next
            ' Values are rounded to two decimals and converted to text implicitly; for example,
            ' rows of 1.333 and 2.5 approved normal hours show 3.83.
            lblAprovadoNormal.Text = Math.Round(cntNormAp, 2)
            lblAprovadoDesd.Text = Math.Round(cntDesAp, 2)
            lblInseridoNormal.Text = Math.Round(cntNormInsProf, 2)
            lblInseridoDesd.Text = Math.Round(cntDesInsProf, 2)
            lblAno1Normal.Text = Math.Round(cntNorm1, 2)
            lblAno1Desd.Text = Math.Round(cntDesd1, 2)
            lblAno2Normal.Text = Math.Round(cntNorm2, 2)
            lblAno2Desd.Text = Math.Round(cntDesd2, 2)
            lblAno3Normal.Text = Math.Round(cntNorm3, 2)
            lblAno3Desd.Text = Math.Round(cntDesd3, 2)
            lblAno4Normal.Text = Math.Round(cntNorm4, 2)
            lblAno4Desd.Text = Math.Round(cntDesd4, 2)
            lblTotalNormal.Text = Math.Round(cntTotalNormal, 2)
            lblTotalDesd.Text = Math.Round(cntTotalDesd, 2)

            ' Publishes the inserted totals for this session; for example, subject 323 with 6
            ' normal and 4 split hours plus another subject with 20 normal and 5 split hours sends
            ' 10 and 25.
            WeakReferenceBus.Instance().Publish(Of ProjectosFSE.Web.Message.HorasPlanoFormacao)(New ProjectosFSE.Web.Message.HorasPlanoFormacao(SessionId, cntInseridoNormCEF, cntInseridoDesdProf + cntInseridoNormProf))
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialog for adding a subject to the current action; the grid is refilled when the
    ''' dialog is disposed, whether or not anything was saved.
    ''' </summary>
    Private Sub cmdinserirdadosaccao_click(sender As Object, e As EventArgs) Handles CmdInserirDadosAccao.Click

        Dim sac As New J_InsereDisciplinaNaoOficial
        sac.PopulateForm(_accao)
        AddHandler sac.Disposed, Sub()

                                     PreencheDGAccao()
                                 End Sub
        sac.ShowDialog()

    End Sub

    ''' <summary>
    ''' Adds a row for a view whose id is 0, or else overwrites the first row whose Tag has the same
    ''' id, and then stores the new view in that row's Tag.
    ''' </summary>
    Private Sub refreshdadosaccao(elemento As DisciplinaView)
        If elemento.idDisciplina = 0 Then
            DGAccao.Rows.Add(elemento.NomeDisciplina,
                             elemento.DisciplinaTeoricaOuPratica,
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
            For Each c1 As DataGridViewRow In DGAccao.Rows
                Dim disciplina As DisciplinaView = c1.Tag
                If elemento.idDisciplina = disciplina.idDisciplina Then
                    c1.SetValues(elemento.NomeDisciplina,
                                 elemento.DisciplinaTeoricaOuPratica,
                                 elemento.HorasNormalAprovadas,
                                 elemento.HorasDesdAprovadas,
                                 elemento.HorasNormalInseridasProfissional,
                                 elemento.HorasDesdInseridasProfissional,
                                 elemento.HorasNormalRealizadasAno1,
                                 elemento.HorasDesdRealizadasAno1,
                                 elemento.HorasNormalRealizadasAno2,
                                 elemento.HorasDesdRealizadasAno2,
                                 elemento.HorasNormalRealizadasTotal,
                                 elemento.HorasDesdRealizadasTotal
                                 )
                    c1.Tag = elemento
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Labels are positioned once the control has loaded, and again on every resize.
    ''' </summary>
    Private Sub tabcaracterizacao_load(sender As Object, e As EventArgs) Handles MyBase.Load
        ManageLocations()
    End Sub

    ''' <summary>
    ''' Each label gets the width of the column under which it sits, and its Left is the grid's Left
    ''' plus the widths of all columns before that column; dgtDesd takes the place of the fourth
    ''' column.
    ''' </summary>
    Private Sub ManageLocations()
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

        lblAno4Normal.Width = col13.Width
        lblAno4Desd.Width = col14.Width

        lblTotalNormal.Width = col15.Width
        lblTotalDesd.Width = col16.Width

        ' The "Total" caption is right-aligned 10 pixels before the approved columns; for example,
        ' with grid Left 10, col1 200 and col2 30, the approved-normal label starts at 240 and
        ' lblTotal ends at 230.
        lblTotal.Left = DGAccao.Left + col1.Width + col2.Width - lblTotal.Width - 10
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

        lblAno4Normal.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width + col7.Width + col8.Width + col9.Width + col10.Width + col11.Width + col12.Width
        lblAno4Desd.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width + col7.Width + col8.Width + col9.Width + col10.Width + col11.Width + col12.Width + col13.Width

        lblTotalNormal.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width + col7.Width + col8.Width + col9.Width + col10.Width + col11.Width + col12.Width + col13.Width + col14.Width
        lblTotalDesd.Left = DGAccao.Left + col1.Width + col2.Width + col3.Width + dgtDesd.Width + col5.Width + col6.Width + col7.Width + col8.Width + col9.Width + col10.Width + col11.Width + col12.Width + col13.Width + col14.Width + col15.Width
    End Sub

    ''' <summary>
    ''' Double-clicking any cell opens the approval dialog for that row's record; its Guardou event
    ''' causes a full refill of the grid.
    ''' </summary>
    Private Sub dgaccao_celldoubleclick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAccao.CellDoubleClick
        If Not DGAccao.CurrentRow Is Nothing Then
            Dim nomedacoluna As String = DGAccao.Columns(e.ColumnIndex).Name
            Dim dis As DisciplinaDaAccao = DGAccao.CurrentRow.Tag
            Dim aprovado As New J_InsereAprovado
            aprovado.PopulateForm(dis)
            AddHandler aprovado.Guardou, AddressOf PreencheDGAccao
            aprovado.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Deletion needs a selected row, and MyMsg.YN asks for confirmation before ApagaDisciplina
    ''' runs.
    ''' </summary>
    Private Sub CmdApagar_Click(sender As Object, e As EventArgs) Handles CmdApagar.Click
        If DGAccao.CurrentRow Is Nothing Then
            MyMsg.W("Tem que selecionar uma disciplina antes de tentar apagar.")
        Else
            MyMsg.YN("Deseja apagar esta disciplina?", AddressOf ApagaDisciplina)
        End If
    End Sub

    ''' <summary>
    ''' Runs from the confirmation callback and relies on CurrentRow still being the row that was
    ''' selected when the button was pressed.
    ''' </summary>
    Private Sub ApagaDisciplina()
        Dim l As DataGridViewRow = DGAccao.CurrentRow
        Dim dis As DisciplinaDaAccao = l.Tag
        Dim ans = New AccoesServices()
        ' The subject is deleted from storage by its key before its row leaves the grid.
        ans.DeleteDisciplina(dis.Pk_DisciplinaDaAccao)
        ' The row is removed at once, and PreencheDGAccao then rebuilds the grid and the totals
        ' from storage without the deleted subject.
        DGAccao.Rows.Remove(l)
        DGAccao.Update()
        PreencheDGAccao()
    End Sub

    ''' <summary>
    ''' A resize can change the grid's position and column widths, so the labels are realigned.
    ''' </summary>
    Private Sub TabCaracterizacao4Anos_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ManageLocations()
    End Sub
End Class
