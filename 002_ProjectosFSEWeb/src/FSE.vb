Imports Gizmox.WebGUI.Forms.Design
Imports Gizmox.WebGUI.Forms

''' <summary>
''' Own theme based on the default theme.
''' </summary>
Public Class FSE
    Inherits Gizmox.WebGUI.Forms.Themes.Default

    Private Sub InitializeComponent()

    End Sub

End Class
