''' <summary>
''' A simple message form with one close button. Callers set the caption, which is shown
''' upper-cased, and the body label through two write-only properties that are hidden from the
''' designer. Clicking the button closes and disposes the form.
''' </summary>
Public Class MyOwnMessageBox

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
    Private Sub BtFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtFechar.Click
        Me.Close()
        Me.Dispose()
    End Sub
#End Region

End Class
