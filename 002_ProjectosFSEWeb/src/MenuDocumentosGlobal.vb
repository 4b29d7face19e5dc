' Hosts the project documents menu as three tabs (trainees, general, trainers), each filled by its
' own child control. Populate creates the children once, records the last MEFF of the active
' project in the user session, and hides the trainees tab for one measure type. It then fills
' whichever tab is selected. The control registers itself on the WeakReferenceBus when loaded, so
' each ProjectoChanged message refills the selected tab.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Ext.Utils
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web.Message

Partial Public Class MenuDocumentosGlobal
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IHandle(Of ProjectoChanged)

    Private ctrlFormando As MenuDocFormandoNew
    Private ctrlGeral As MenuDocGeralNew
    Private ctrlFormador As TabDocFormadores

#Region "Auto properties"

    ''' <summary>
    ''' Returns the session id as the identity that the IHandle bus contract asks for.
    ''' </summary>
    Public ReadOnly Property Identity() As String Implements IHandle(Of ProjectoChanged).Identity
        Get
            Return SessionId
        End Get
    End Property

#End Region
#Region "Novo"
    Public Sub Populate()
        ' Each child is created only when its field is still Nothing, so repeated Populate calls
        ' reuse the same instances.
        If ctrlFormando Is Nothing Then
            ctrlFormando = New MenuDocFormandoNew With {.Dock = DockStyle.Fill}
            Me.tabFormandos.Controls.Add(Me.ctrlFormando)
        End If
        If ctrlGeral Is Nothing Then
            ctrlGeral = New MenuDocGeralNew With {.Dock = DockStyle.Fill}
            Me.tabGerais.Controls.Add(ctrlGeral)
        End If
        If ctrlFormador Is Nothing Then
            ctrlFormador = New TabDocFormadores With {.Dock = DockStyle.Fill}
            Me.tabFormadores.Controls.Add(ctrlFormador)
        End If
        ' With no active project, the chosen MEFF is reset to 0 and no tab is refilled.
        If SessionData.ProjectoActivo Is Nothing Then
            UserSession.GetFromSession().PkMEFFEscolhido = 0
            Return
        End If

        Dim CurrentMEFF As MEFF = New MEFFService().GetMEFFUltimoMEFFDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)
        UserSession.GetFromSession().PkMEFFEscolhido = CurrentMEFF.Pk_MEFF

        ' For Fk_Medida 3 the trainees tab is hidden and the general tab is selected instead.
        If SessionData.ProjectoActivo.Fk_Medida = 3 Then
            tabFormandos.Visible = False
            TabControl1.SelectedIndex = tabGerais.TabIndex
        Else
            tabFormandos.Visible = True
        End If
        ' This call is explicit so the current tab is filled even when SelectedIndex did not
        ' change.
        TabControl1_SelectedIndexChanged(Me.TabControl1, Nothing)
    End Sub
#End Region
#Region "Events"
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The selected index is matched against each page's TabIndex, so the match depends on
        ' those TabIndex values lining up with tab positions.
        If (Me.TabControl1.SelectedIndex = Me.tabFormandos.TabIndex) Then
            Me.ctrlFormando.Populate()
        End If
        If (Me.TabControl1.SelectedIndex = Me.tabFormadores.TabIndex) Then
            Me.ctrlFormador.PopulateForm()
        End If
        If (Me.TabControl1.SelectedIndex = Me.tabGerais.TabIndex) Then
            Me.ctrlGeral.Populate()
        End If
    End Sub

    ''' <summary>
    ''' Only the selected tab is refilled here; PkMEFFEscolhido is not recomputed. The child
    ''' controls must already exist from Populate.
    ''' </summary>
    Public Sub React(message As ProjectoChanged) Implements IHandle(Of ProjectoChanged).React
        TabControl1_SelectedIndexChanged(Me.TabControl1, Nothing)
    End Sub

    Private Sub MenuDocumentosGlobal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WeakReferenceBus.Instance().Register(Me)
    End Sub

#End Region

End Class
