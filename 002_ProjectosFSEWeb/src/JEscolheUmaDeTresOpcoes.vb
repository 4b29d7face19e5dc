Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common

Partial Public Class JEscolheUmaDeTresOpcoes
    Inherits MilaLia.Core.Web.FormBase

    ''' <summary>
    ''' As in JEscolheUmaDeDuasOpcoesExtended, with a third option: each event is raised right
    ''' after Close.
    ''' </summary>
    Public Event OpcaoUm()
    Public Event OpcaoDois()
    Public Event OpcaoTres()

    ''' <summary>
    ''' Sets the caption and the texts of the three option labels, which serve as the buttons. The
    ''' title shows upper-cased, and a titulo of Nothing throws at ToUpper.
    ''' </summary>
    Public Sub PopulateForm(ByVal titulo As String, ByVal mensagem As String, ByVal opcaoum As String, ByVal opcaodois As String, ByVal opcaotres As String)
        Me.Text = titulo.ToUpper
        Me.lblmsg.Text = mensagem
        Me.lblopcaoum.Text = opcaoum
        Me.lblopcaodois.Text = opcaodois
        Me.lblopcaotres.Text = opcaotres
    End Sub

    ''' <summary>
    ''' This is option one. If no handler is attached to OpcaoUm, RaiseEvent does nothing and the
    ''' click only closes the form.
    ''' </summary>
    Private Sub lblopcaoum_Click(sender As Object, e As EventArgs) Handles lblopcaoum.Click
        Me.Close()
        RaiseEvent OpcaoUm()
    End Sub

    Private Sub lblopcaodois_Click(sender As Object, e As EventArgs) Handles lblopcaodois.Click
        Me.Close()
        RaiseEvent OpcaoDois()
    End Sub

    Private Sub lblopcaotres_Click(sender As Object, e As EventArgs) Handles lblopcaotres.Click
        Me.Close()
        RaiseEvent OpcaoTres()
    End Sub
End Class
