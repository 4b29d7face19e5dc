' Presents a titled message with two clickable option labels and reports which one the user picks.
' A click closes the form, raises OpcaoUm or OpcaoDois so that subscribers run, then disposes the
' form and strips every subscriber from both events. Only after that does it call the matching
' optional Action field. Closing the form any other way runs the FormClosing handler, which
' disposes the form and strips subscribers without raising either event.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common

Partial Public Class JEscolheUmaDeDuasOpcoesExtended
    Inherits MilaLia.Core.Web.FormBase

    Public Event OpcaoUm()
    Public Event OpcaoDois()
    ''' <summary>
    ''' These run after DisposeHandlers has emptied both events, so they still fire when the events
    ''' have no subscribers left; a Nothing field means nothing is called.
    ''' </summary>
    Public OpcaoUmAction As Action
    Public OpcaoDoisAction As Action

    Public Sub PopulateForm(ByVal titulo As String, ByVal mensagem As String, ByVal opcaoum As String, ByVal opcaodois As String)
        Me.Text = titulo.ToUpper
        Me.lblmsg.Text = mensagem
        Me.lblopcaoum.Text = opcaoum
        Me.lblopcaodois.Text = opcaodois
    End Sub

    Private Sub lblopcaoum_Click(sender As Object, e As EventArgs) Handles lblopcaoum.Click
        ' This handler is detached first so that the Close call below does not run the FormClosing
        ' cleanup before the event is raised.
        RemoveHandler Me.FormClosing, AddressOf JEscolheUmaDeDuasOpcoes_FormClosing
        Me.Close()
        RaiseEvent OpcaoUm()
        Me.Dispose()
        DisposeHandlers()
        If Me.OpcaoUmAction IsNot Nothing Then OpcaoUmAction.Invoke()
    End Sub

    Private Sub lblopcaodois_Click(sender As Object, e As EventArgs) Handles lblopcaodois.Click
        RemoveHandler Me.FormClosing, AddressOf JEscolheUmaDeDuasOpcoes_FormClosing
        Me.Close()
        RaiseEvent OpcaoDois()
        Me.Dispose()
        DisposeHandlers()
        If Me.OpcaoDoisAction IsNot Nothing Then OpcaoDoisAction.Invoke()
    End Sub

    Private Sub JEscolheUmaDeDuasOpcoes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        DisposeHandlers()
    End Sub

    Private Sub DisposeHandlers()
        If Me.OpcaoUmEvent IsNot Nothing Then
            For Each d As [Delegate] In Me.OpcaoUmEvent.GetInvocationList
                RemoveHandler OpcaoUm, DirectCast(d, OpcaoUmEventHandler)
            Next
        End If
        If Me.OpcaoDoisEvent IsNot Nothing Then
            For Each d As [Delegate] In Me.OpcaoDoisEvent.GetInvocationList
                RemoveHandler OpcaoDois, DirectCast(d, OpcaoDoisEventHandler)
            Next
        End If
    End Sub
End Class
