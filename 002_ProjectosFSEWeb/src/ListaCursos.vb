' Shows the courses of one project in a grid, with grouped headers over its planned ("Em
' candidatura") and realised ("Realizado") figures. It lets the user add a course, open one to
' edit, or delete one. PopulateForm stores the chosen project, decides whether the insert button
' is visible, then fills the grid. The stored project is reused whenever a CursoSaved message
' arrives on the weak-reference bus, which refills the grid, while MedidaChanged only empties it.
' Both handlers are registered on Load, so messages sent before the control loads are not
' received.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Web.Extensions.UI
Imports SubSonic
Imports MilaLia.Core.Web.Style

Imports ProjectosFSE.DAL

Imports ProjectosFSE.Web.Message

Public Class ListaCursos
    Implements IHandle(Of CursoSaved), IHandle(Of MedidaChanged)


#Region "Declarations"
    Private _projSelected As Projecto
#End Region

    Public Sub PopulateForm(p As Projecto)
        
        CmdInserirCurso.Visible = True
        _projSelected = p
        Dim cMedida = SessionData.MedidaCorrente

        ' The insert button is hidden when there is no project, whenever the current measure key
        ' is 9, or when the key is 1, 2 or 4 and the application has the matching Profissional,
        ' CEF or EFA flag.
        If p Is Nothing OrElse (ApplicationHelper.GetFromApplication.TemProfissional And cMedida.Pk_Medida = 1) OrElse (ApplicationHelper.GetFromApplication.TemCEF And cMedida.Pk_Medida = 2) OrElse ((ApplicationHelper.GetFromApplication.TemEFA And cMedida.Pk_Medida = 4) Or (cMedida.Pk_Medida = 9)) Then
            CmdInserirCurso.Visible = False
        End If

        Me.PreencheDGListaCursos()

        Styler.ForceApply(Me)
    End Sub

    Private Sub PreencheDGListaCursos()

        AddExtendedHeaders()
        DGListaCursos.Clear()

        ' Both buttons sit side by side, starting after the combined widths of col1 and col3, with
        ' remove first and insert to its right.
        CmdRemoverCurso.Left = DGListaCursos.Left + col1.Width + col3.Width
        CmdInserirCurso.Left = DGListaCursos.Left + col1.Width + col3.Width + CmdRemoverCurso.Width

        ' Headers and clearing happen before this check, so a missing project still leaves an
        ' empty grid with its grouped headers.
        If _projSelected Is Nothing Then Exit Sub

        For Each item As Accao In (New AccoesServices).GetTurmasDoProjecto(_projSelected.Pk_Projecto)
            ' The class column joins the class name with a school-year range, so Ano = 5 shows as
            ' "(5/6)".
            DGListaCursos.Rows.Add(item.NumeroCurso, item.NumeroAccao, item.Designacao, _
                                   item.DesignacaoTurma + " (" + CStr(item.Ano) + "/" + CStr(item.Ano + 1) + ")", _
                                   item.NumeroAlunosEmCandidatura, item.HorasEmCandidatura, item.VolumeEmCandidatura, _
                                   item.NumeroAlunosRealizado, item.HorasRealizado, item.VolumeRealizado)
            ' Rows are sorted after loading, so delete and double-click read the Accao from the
            ' row's Tag rather than from its index.
            DGListaCursos.LastRow.Tag = item

        Next

        ' Column 3 holds the class and year text, so rows are ordered by it.
        DGListaCursos.Sort(DGListaCursos.Columns(3), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Sub AddExtendedHeaders()
        Dim headers As New List(Of DataGridViewExtenderizer.Header)()

        ' The four headers span 4, 3, 3 and 1 columns, starting at col1, col4, col7 and the scroll
        ' column, with the first and last left blank.
        headers.Add(New DataGridViewExtenderizer.Header() With {
                  .Title = "",
                  .ColSpan = 4,
                  .StartIndex = col1.Index
                  })

        headers.Add(New DataGridViewExtenderizer.Header() With {
                  .Title = "Em candidatura",
                  .ColSpan = 3,
                  .StartIndex = col4.Index
                  })

        headers.Add(New DataGridViewExtenderizer.Header() With {
                  .Title = "Realizado",
                  .ColSpan = 3,
                  .StartIndex = col7.Index
                  })

        headers.Add(New DataGridViewExtenderizer.Header() With {
                  .Title = "",
                  .ColSpan = 1,
                  .StartIndex = dgtScroll.Index
                  })

        DataGridViewExtenderizer.Extend(DGListaCursos, headers)

    End Sub

    Private Sub CmdInserirCurso_Click(sender As Object, e As EventArgs) Handles CmdInserirCurso.Click
        Dim frmInserirCurso As New J_InserirCurso
        ' Passing Nothing opens the dialog for a new course, whereas a double-click passes an
        ' existing Accao.
        frmInserirCurso.PopulateForm(Nothing)
        frmInserirCurso.ShowDialog()
    End Sub

    Public Sub CmdRemoverCurso_Click(sender As Object, e As EventArgs) Handles CmdRemoverCurso.Click

        If DGListaCursos.CurrentRow Is Nothing Then
            MyMsg.W("Tem que selecionar uma acção antes de a apagar!")
            Exit Sub
        End If

        ' The deletion runs only in the confirmation callback.
        MyMsg.YN("Tem a certeza que quer apagar este curso?", Sub() ApagarCurso())
    End Sub

    Private Sub ApagarCurso()
        ' The row is read when the confirmation comes back, not when the button was pressed.
        Dim row As DataGridViewRow = DGListaCursos.CurrentRow

        Dim AccaoSelect As Accao = row.Tag
        'Vamos apagar a acção de todas as tabelas

        ActiveRecord(Of Accao).Delete(AccaoSelect.Pk_Accao)
        ' Trainee and trainer links are deleted by their Fk_Accao foreign key, using the key of
        ' the Accao already deleted.
        ActiveRecord(Of FormandoEmAccao).Delete(FormandoEmAccao.Columns.Fk_Accao, AccaoSelect.Pk_Accao)
        ActiveRecord(Of FormadorEmAccao).Delete(FormadorEmAccao.Columns.Fk_Accao, AccaoSelect.Pk_Accao)
        ' Only the grid row is removed, and the grid is not reloaded.
        DGListaCursos.Rows.Remove(row)

    End Sub

    Private Sub DGListaCursos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaCursos.CellDoubleClick


        If DGListaCursos.SkipCellClick(e) Then Exit Sub

        Dim AccaoSelect As Accao = DGListaCursos.Rows(e.RowIndex).Tag


        'Mostra o ecrã de editar/reagendar curso
        Dim FIC As New J_InserirCurso
        FIC.PopulateForm(AccaoSelect)
        FIC.ShowDialog()

    End Sub

    Private Sub ListaCursos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WeakReferenceBus.Instance.Register(Of CursoSaved)(Me)
        WeakReferenceBus.Instance.Register(Of MedidaChanged)(Me)

    End Sub

    ''' <summary>
    ''' Both message interfaces share this single identity, the SessionId.
    ''' </summary>
    Public ReadOnly Property Identity1 As String Implements IHandle(Of CursoSaved).Identity, IHandle(Of MedidaChanged).Identity
        Get
            Return SessionId
        End Get
    End Property

    ''' <summary>
    ''' Only the rows are cleared, and _projSelected is kept, so a later CursoSaved refills the grid
    ''' for that same project.
    ''' </summary>
    Public Sub React(message As MedidaChanged) Implements IHandle(Of MedidaChanged).React
        DGListaCursos.Clear()
    End Sub

    Public Sub React_AdicionaNovoEActualizaCurso(message As CursoSaved) Implements IHandle(Of CursoSaved).React
        Me.PreencheDGListaCursos()
    End Sub
End Class
