' Hosts a bar of report buttons. PopulateForm replaces the flow panel's contents with the supplied
' buttons that are user controls, and the listing button passes the bar's controls to PrintHelper.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Extensions.UI

Public Class BarraImpressoes
    Inherits MilaLia.Core.Web.UserControlBase

    Public Sub PopulateForm(botoes As IEnumerable(Of IAmReportButton))
        ' Earlier buttons are disposed and removed first, so repeated calls replace the buttons
        ' instead of piling them up.
        CleanMe()

        For Each botao In botoes
            If TypeOf (botao) Is UserControl Then
                Me.FlowLayoutPanel1.Controls.Add(DirectCast(botao, Control))
            End If
        Next

        AddHandler Me.Disposed, Sub(a, e) CleanMe()
    End Sub

    Private Sub btListagemReports_Click(sender As Object, e As EventArgs) Handles btListagemReports.Click
        PrintHelper.ListagemRelatorios(Me.Controls)
    End Sub

    Public Sub CleanMe()

        General.DisposeChildren(FlowLayoutPanel1)
        Me.FlowLayoutPanel1.Controls.Clear()
    End Sub

    Private Sub BarraImpressoes_Load(sender As Object, e As EventArgs) Handles Me.Load
        Style.Styler.ForceApply(Me)
    End Sub
End Class
