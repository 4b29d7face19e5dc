' Styles Gizmox WebGUI buttons. ApplyDefaultStyles overrides the BaseStyle(Of Button) hook and
' gives each styled button a thin Gainsboro single border. Each private sub in the region below
' reshapes a button into one named variant. Most variants clear the caption and show a centered
' icon from MyResources on a transparent background, so the button reads as an icon only. Apply
' and ForceApply only forward the untyped Control to the base class, so what they do is entirely
' the base class's behaviour.
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Style.StyleCore
Imports Gizmox.WebGUI.Forms

<AutoStyleRegister()>
Public Class ButtonStyler
    Inherits BaseStyle(Of Button)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As Button)
        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderColor = Drawing.Color.Gainsboro
    End Sub

    ''' <summary>
    ''' Satisfies IStyle.Apply by passing the control unchanged to the base implementation;
    ''' ForceApply below does the same for IStyle.ForceApply.
    ''' </summary>
    Public Overloads Sub Apply(ByVal c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

#Region "Styles para utilização em botões"
    ''' <summary>
    ''' Styler para o  Gravar
    ''' </summary>
    ''' <param name="c">Botão a ser estilado</param>
    ''' <remarks></remarks>
    Private Sub BtGravar_Style(ByVal c As Button)
        ' Clearing the caption leaves only the centered save icon. The add, edit, delete, search,
        ' sync and refresh variants below use the same recipe with other icons, and each repeats
        ' the default border so the variant gives the same frame by itself.
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.saveicon)
        c.BackgroundImageLayout = ImageLayout.Center
        c.BackColor = Drawing.Color.Transparent

        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderColor = Drawing.Color.Gainsboro
    End Sub

    Private Sub BtAdicionar_Style(ByVal c As Button)
        c.Text = ""
        c.BackColor = Drawing.Color.Transparent

        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderColor = Drawing.Color.Gainsboro
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.addNew)
        c.BackgroundImageLayout = ImageLayout.Center
    End Sub

    Private Sub BtEditar_Style(ByVal c As Button)
        c.Text = ""
        c.BackColor = Drawing.Color.Transparent

        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderColor = Drawing.Color.Gainsboro
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.editar)
        c.BackgroundImageLayout = ImageLayout.Center

    End Sub

    Private Sub BtApagar_Style(ByVal c As Button)
        c.Text = ""
        c.BackColor = Drawing.Color.Transparent

        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderColor = Drawing.Color.Gainsboro
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.deleteNew)
        c.BackgroundImageLayout = ImageLayout.Center
    End Sub

    ''' <summary>
    ''' Unlike the other icon variants, this one sets no border or back color, so the button keeps
    ''' whatever it already had.
    ''' </summary>
    Private Sub BtImprime_Style(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.printer)
        c.BackgroundImageLayout = ImageLayout.Center
    End Sub

    ''' <summary>
    ''' Swaps in the red save icon and red text and leaves caption, border and layout as they were.
    ''' Applied after BtGravar_Style, only the icon visibly changes, because the caption is already
    ''' empty.
    ''' </summary>
    Private Sub AlertGravar(ByVal c As Button)
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.saveiconRed)
        c.ForeColor = Drawing.Color.Red
    End Sub

    ''' <summary>
    ''' Text counterpart of the alert: it leaves icon and caption untouched and marks the button
    ''' with a red background and white text.
    ''' </summary>
    Private Sub AlertGravarComTexto(ByVal c As Button)
        c.BackColor = Drawing.Color.Red
        c.ForeColor = Drawing.Color.White
    End Sub

    Private Sub BtPesquisa_Style(ByVal c As Button)
        c.Text = ""
        c.BackColor = Drawing.Color.Transparent

        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderColor = Drawing.Color.Gainsboro
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.pesquisa)
        c.BackgroundImageLayout = ImageLayout.Center

    End Sub
    Private Sub BtSinc_Style(ByVal c As Button)
        c.Text = ""
        c.BackColor = Drawing.Color.Transparent

        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderColor = Drawing.Color.Gainsboro
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.sinc)
        c.BackgroundImageLayout = ImageLayout.Center

    End Sub

    ''' <summary>
    ''' Refresh uses the migrate icon.
    ''' </summary>
    Private Sub BtRefresh_Style(ByVal c As Button)
        c.Text = ""
        c.BackColor = Drawing.Color.Transparent

        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderColor = Drawing.Color.Gainsboro
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.migrate)
        c.BackgroundImageLayout = ImageLayout.Center

    End Sub

    ''' <summary>
    ''' Unlike the icon variants, this one keeps a caption. With ImageLayout.None the sync icon is
    ''' drawn unscaled at the top-left, and right-aligned text keeps clear of it.
    ''' </summary>
    Private Sub BtSincWithText_Style(ByVal c As Button)
        c.Text = "Sincronizar"
        c.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        c.BackColor = Drawing.Color.Transparent

        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderColor = Drawing.Color.Gainsboro
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.sinc)
        c.BackgroundImageLayout = ImageLayout.None

    End Sub

#Region "Butções pdf, excel e word"

    ''' <summary>
    ''' Stretch scales the icon to fill the whole button and Flat removes the raised look, so the
    ''' button is just the picture. btPdf and btWord below differ only in the icon.
    ''' </summary>
    Private Sub btExcel(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.newExcel)
        c.BackgroundImageLayout = ImageLayout.Stretch
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        c.BackColor = Drawing.Color.Transparent
    End Sub

    Private Sub btPdf(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.newPdf)
        c.BackgroundImageLayout = ImageLayout.Stretch
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        c.BackColor = Drawing.Color.Transparent

    End Sub

    Private Sub btWord(ByVal c As Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.newWord)
        c.BackgroundImageLayout = ImageLayout.Stretch
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        c.BackColor = Drawing.Color.Transparent

    End Sub

#End Region

    ''' <summary>
    ''' Text-only variant: it keeps caption and image and sets a white background, a black border
    ''' and bold Tahoma 8.25 pt text in a fixed dark color.
    ''' </summary>
    Private Sub BtSoTexto(ByVal c As Button)
        c.BackColor = Drawing.Color.White
        c.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        c.ForeColor = Drawing.Color.FromArgb(58, 44, 77)
        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderColor = Drawing.Color.Black


    End Sub
#End Region
End Class
