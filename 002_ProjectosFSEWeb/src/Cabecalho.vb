' Header control that shows the version, school and user, and keeps a project picker in step with
' the chosen measure. It listens on a weak-reference bus for MedidaChanged and ProjectoSaved,
' reloading lProjectos for the relevant measure and rebuilding the combo. Picking a project stores
' it in the session and publishes ProjectoChanged. Registration happens on Load, so messages sent
' before then are not handled.
Imports MilaLia.Core.Bus
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web.Message
Public Class Cabecalho
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IHandle(Of MedidaChanged), IHandle(Of ProjectoSaved)

    Private Sub Cabecalho_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both registrations rely on Identity, which returns SessionId for both interfaces.
        WeakReferenceBus.Instance().Register(Of MedidaChanged)(Me)
        WeakReferenceBus.Instance.Register(Of ProjectoSaved)(Me)

        ' For a version with major 2 and revision 5 the label reads "2.<minor text> r5 (BD: <db
        ' version>)".
        lblVersao.Text = My.Application.Info.Version.Major & "." & Utils.DaMinorVersion(My.Application.Info.Version.Minor) & " r" & My.Application.Info.Version.Revision & " (BD: " & Utils.DaVersaoBaseDados(1) & ")"
        lblEscola.Text = Utils.DaNomeEscola()

        lblUtilizador.Text = UserSession.GetFromSession.NomeUtilizador & " - " & GestaoAcessosFSE.DaUltimoAcesso(UserSession.GetFromSession.IDUtilizadorPrograma)

        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
    End Sub

    Public ReadOnly Property Identity As String Implements IHandle(Of MedidaChanged).Identity, IHandle(Of ProjectoSaved).Identity
        Get
            Return SessionId
        End Get
    End Property


    Dim lProjectos As New List(Of Projecto)
    Public Sub React1(message As MedidaChanged) Implements IHandle(Of MedidaChanged).React

        ' Any measure key not listed, for example 5, leaves the previous image in place.
        Select Case message.Medida.Pk_Medida
            Case 1 'PRO
                PAImg.BackgroundImage = MyResources.GetImage(MyResourcesImages.Pro)
            Case 2 'CEF
                PAImg.BackgroundImage = MyResources.GetImage(MyResourcesImages.CEF)
            Case 3
                PAImg.BackgroundImage = MyResources.GetImage(MyResourcesImages.RVC)
            Case 4
                PAImg.BackgroundImage = MyResources.GetImage(MyResourcesImages.EFAEscolar)
            Case 9 'EFA PRO
                PAImg.BackgroundImage = MyResources.GetImage(MyResourcesImages.EFAPro)
            Case 10 'FM
                PAImg.BackgroundImage = MyResources.GetImage(MyResourcesImages.FM)
            Case 11 'VOC
                PAImg.BackgroundImage = MyResources.GetImage(MyResourcesImages.Voc)
        End Select

        ' lProjectos is shared state: cmbProjChanged later looks up the selected ID in this same
        ' list.
        lProjectos = ProjectosServices.GetListaProjetosAtivosNaMedida(message.Medida.Pk_Medida)
        PreencheComboProjetos()
    End Sub

    Private Sub cmbProjChanged(sender As Object, e As EventArgs)
        Dim sp As Integer = CType(cmbProjeto.SelectedValue, Integer)
        ' The ID comes from the combo's "ID" column, which holds Pk_Projecto.
        Dim projActual As Projecto = lProjectos.Find(Function(x) x.Pk_Projecto = sp)
        SessionData.SetProjecto(projActual)

        WeakReferenceBus.Instance().Publish(New ProjectoChanged(SessionId, projActual))
    End Sub


    Private Sub PreencheComboProjetos()
        Dim dt As New DataTable()
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))

        dt.AcceptChanges()

        For Each p As Projecto In lProjectos
            ' Inactive projects stay in lProjectos but get no row, so they cannot be picked.
            If p.Activo Then
                dt.Rows.Add(p.Pk_Projecto, p.Numero)
            End If
        Next

        ' The handler is detached so that rebinding and resetting to -1 do not publish a
        ' ProjectoChanged. Reattaching before setting index 0 makes that selection publish the
        ' first project.
        RemoveHandler cmbProjeto.SelectedValueChanged, AddressOf cmbProjChanged

        Me.cmbProjeto.DataSource = dt
        Me.cmbProjeto.DisplayMember = "Value"
        Me.cmbProjeto.ValueMember = "ID"
        Me.cmbProjeto.SelectedIndex = -1


        AddHandler cmbProjeto.SelectedValueChanged, AddressOf cmbProjChanged
        If lProjectos.Any Then
            cmbProjeto.SelectedIndex = 0
        End If

    End Sub

    Public Sub React(message As ProjectoSaved) Implements IHandle(Of ProjectoSaved).React
        ' The list is rebuilt for the saved project's own measure.
        lProjectos = ProjectosServices.GetListaProjetosAtivosNaMedida(message.Projecto.Fk_Medida)
        PreencheComboProjetos()

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As Gizmox.WebGUI.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The hidden JPrint is added to Controls before Print, which sends the embedded manual as
        ' a PDF download named manual.pdf.
        Dim j As New JPrint With {.Visible = False}
        Me.Controls.Add(j)

        j.Print(MilaLia.Core.EmbeddedResourceLoader.LoadEmbeddedBytes("ManualFSE.pdf"), "manual.pdf", MilaLia.Core.Shared.DownloadContentType.PDF)
    End Sub
End Class
