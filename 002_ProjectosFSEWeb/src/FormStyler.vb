' Styles Gizmox WebGUI forms. ApplyDefaultStyles turns one specific grey background into white,
' and three private variants turn a form into a centered popup with different frames. Apply and
' ForceApply forward unchanged to BaseStyle(Of Form).
Imports MilaLia.Core.Web.Controls
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Style.StyleCore
Imports Gizmox.WebGUI.Forms
<AutoStyleRegister()>
Public Class FormStyler
    Inherits BaseStyle(Of Form)
    Implements IStyle

    ''' <summary>
    ''' Aplica os estilos predeterminados: BackColor cinzento por defeito passa a Branco;
    ''' </summary>
    ''' <param name="c">Form a ser estilado</param>
    Protected Overrides Sub ApplyDefaultStyles(ByVal c As Form)
        ' Only a back color equal to this exact ARGB value is replaced. For example, a form
        ' colored (212,208,200) becomes white, while one colored (212,208,201) keeps its color.
        Dim c1 As Drawing.Color = Drawing.Color.FromArgb(212, 208, 200)

        If c.BackColor = c1 Then
            c.BackColor = Drawing.Color.White
        End If

    End Sub

    Public Overloads Sub Apply(ByVal c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

#Region "Styles Para Forms"

    ''' <summary>
    ''' Este é para forçar um form para a situação de popup
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Private Sub PopUp(ByVal c As Form)
        ' Removes the window frame entirely and draws its own blue border of width 3 instead,
        ' centered on screen.
        c.BackColor = Drawing.Color.White
        c.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Blue)
        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        c.StartPosition = FormStartPosition.CenterScreen
        c.FormBorderStyle = FormBorderStyle.None
    End Sub


    Private Sub PopUp3D(ByVal c As Form)
        ' Same as PopUp but keeps a 3D window frame, with the minimize and maximize boxes turned
        ' off.
        c.BackColor = Drawing.Color.White
        c.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Blue)
        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        c.StartPosition = FormStartPosition.CenterScreen
        c.FormBorderStyle = FormBorderStyle.Fixed3D
        c.MinimizeBox = False
        c.MaximizeBox = False
    End Sub

    Private Sub PopUpMove(ByVal c As Form)
        ' Tool-window frame with no extra control border, centered on screen.
        c.BackColor = Drawing.Color.White
        c.BorderStyle = BorderStyle.None
        c.FormBorderStyle = FormBorderStyle.FixedToolWindow
        c.StartPosition = FormStartPosition.CenterScreen
    End Sub

#End Region
End Class
