''' <summary>
''' A yes/no confirmation form that only its two buttons can close, because the FormClosing handler
''' cancels every close unless ignoreEvent was set first. Each button handler sets that flag, then
''' closes and disposes the form, and only then raises its own event (BotaoSimClicked or
''' BotaoNaoClicked). DisposeHandlers then detaches every subscriber from both events, so a listener
''' fires at most once and must be added again for the next use. The caption and message are set
''' through write-only properties, and the caption is upper-cased just as in the plain message box.
''' </summary>
Public Class MyYesOrNoMessageBox

#Region "Variaveis"
#End Region

#Region "Métodos"
	<ComponentModel.Browsable(False)> _
	Public WriteOnly Property _TituloMensagem() As String
		Set(ByVal value As String)
			Me.Text = value.ToUpper
		End Set
	End Property

	<ComponentModel.Browsable(False)> _
	Public WriteOnly Property _ConteudoMensagem() As String
		Set(ByVal value As String)
			Me.LblMessageText.Text = value
		End Set
	End Property
#End Region

#Region "Botões"
    Private ignoreEvent As Boolean
    Public Event BotaoNaoClicked()
    Public Event BotaoSimClicked()


    Private Sub BtNao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtNao.Click
        ignoreEvent = True
        Me.Close()
        Me.Dispose()
        RaiseEvent BotaoNaoClicked()
        DisposeHandlers()

    End Sub

    Private Sub BtSim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtSim.Click
        ignoreEvent = True
        Me.Close()
        Me.Dispose()
        RaiseEvent BotaoSimClicked()
        DisposeHandlers()

    End Sub


    Private Sub DisposeHandlers()
        If BotaoNaoClickedEvent IsNot Nothing Then
            For Each d As [Delegate] In BotaoNaoClickedEvent.GetInvocationList()
                RemoveHandler BotaoNaoClicked, DirectCast(d, BotaoNaoClickedEventHandler)
            Next
        End If
        If BotaoSimClickedEvent IsNot Nothing Then
            For Each d As [Delegate] In BotaoSimClickedEvent.GetInvocationList()
                RemoveHandler BotaoSimClicked, DirectCast(d, BotaoSimClickedEventHandler)
            Next
        End If
    End Sub

    Private Sub MyYesOrNoMessageBox_FormClosing(sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not ignoreEvent Then
            e.Cancel = True
        End If
	End Sub
#End Region


End Class
