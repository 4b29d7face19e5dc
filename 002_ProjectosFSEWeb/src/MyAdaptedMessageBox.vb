' Shows a message in a form. Callers set TituloMensagem and ConteudoMensagem, then call
' PopulateForm to copy them onto the window caption and the label. The close button closes and
' disposes the form.
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL
Imports System.Web
Imports System.ComponentModel

Public Class MyAdaptedMessageBox

    Private _TituloMensagem As String
    Private _ConteudoMensagem As String

    <Browsable(False)> _
    Public Property TituloMensagem() As String
        Get
            Return Me._TituloMensagem
        End Get
        Set(ByVal value As String)
            Me._TituloMensagem = value
        End Set
    End Property

    <Browsable(False)> _
    Public Property ConteudoMensagem() As String
        Get
            Return Me._ConteudoMensagem
        End Get
        Set(ByVal value As String)
            Me._ConteudoMensagem = value
        End Set
    End Property


    ''' <summary>
    ''' TituloMensagem must be set before this call, because ToUpper on Nothing throws. The title
    ''' appears in capitals.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor

        Me.Text = Me.TituloMensagem.ToUpper
        Me.LblMessageText.Text = Me.ConteudoMensagem

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtFechar.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
