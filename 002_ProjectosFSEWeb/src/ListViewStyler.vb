' Styles list views: the defaults give bold blue Tahoma text, gridlines and non-clickable headers,
' and the shared SetItemDefaultStyler styles one item at a time with stripes.
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Style.StyleCore
Imports Gizmox.WebGUI.Forms
''' <summary>
''' Styler para o ListView
''' </summary>
''' <remarks></remarks>
<AutoStyleRegister()>
Public Class ListViewStyler
    Inherits BaseStyle(Of ListView)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As ListView)

        ' A CustomTemplate of exactly "NoStyler" skips all of these defaults.
        If c.CustomTemplate = "NoStyler" Then Exit Sub
        c.ForeColor = Drawing.Color.Blue
        c.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        c.ColumnHeadersHeight = 26
        c.GridLines = True
        c.HeaderStyle = ColumnHeaderStyle.Nonclickable
    End Sub


    Public Overloads Sub Apply(ByVal c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Public Shared Sub SetItemDefaultStyler(ByVal lvItens As Integer, ByRef c As ListViewItem)
        c.ForeColor = Drawing.Color.DimGray
        c.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Shading depends only on the number passed in. Items given 0, 2 or 4 get the light grey
        ' back color and items given 1 or 3 keep theirs, so passing item indexes gives striped
        ' rows.
        If lvItens Mod 2 = 0 Then
            c.BackColor = Drawing.Color.FromArgb(240, 240, 240)
        End If
    End Sub
End Class
