' Defines a user control that shows a logo picture box and opens an external site when the logo is
' clicked.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web

Public Class VisualizarLoginDefault
    Inherits UserControlBase


    ''' <summary>
    ''' The logo image is set only when a caller invokes this method.
    ''' </summary>
    Public Overloads Sub PopulateForm()

        pb_logoInovar.BackgroundImage = MyResources.GetImage(MyResourcesImages.logoInovar)

    End Sub


    Private Sub pb_logoInovar_Click(sender As Object, e As EventArgs) Handles pb_logoInovar.Click
        Link.Open("http://www.fornecedor.example/")
    End Sub
End Class
