' Styles Gizmox WebGUI data grids. ApplyDefaultStyles builds separate cell styles for headers,
' rows and alternating rows, all formatting values with the pt-PT culture. It also sets a fixed
' grid in which users cannot add, delete or resize rows or columns. Each private sub after it
' overrides a few of those defaults, such as row selection, both scroll bars, add and delete,
' plain rows or the header style, while NewDefaultStyle is a complete alternative look. Apply and
' ForceApply forward unchanged to BaseStyle(Of DataGridView).
Imports System.Globalization
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Style.StyleCore
Imports Gizmox.WebGUI.Forms
''' <summary>
''' Styler para datagridview
''' </summary>
''' <remarks></remarks>
<AutoStyleRegister()>
Public Class DataGridViewStyler
    Inherits BaseStyle(Of DataGridView)
    Implements IStyle

    ''' <summary>
    ''' ApplyDefaultStyles
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub ApplyDefaultStyles(ByVal c As DataGridView)
        ' One CultureInfo instance is shared by all three cell styles, so numbers and dates in
        ' headers and cells follow Portuguese formatting, for example a comma as decimal
        ' separator, regardless of the thread culture.
        Dim dtFormat As New CultureInfo("pt-PT")

        ' Alternating rows only set a white back color; font and text colors come from the rows
        ' default style assigned further down.
        Dim AlternatingCellStyle As New DataGridViewCellStyle()
        AlternatingCellStyle.BackColor = Drawing.Color.White
        AlternatingCellStyle.FormatProvider = dtFormat

        Dim ColumnHeadersCellStyle As New DataGridViewCellStyle()
        ColumnHeadersCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColumnHeadersCellStyle.BackColor = Drawing.SystemColors.Control
        ColumnHeadersCellStyle.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        ColumnHeadersCellStyle.ForeColor = Drawing.Color.Black
        ColumnHeadersCellStyle.FormatProvider = dtFormat
        ColumnHeadersCellStyle.SelectionBackColor = Drawing.SystemColors.Highlight
        ColumnHeadersCellStyle.SelectionForeColor = Drawing.SystemColors.HighlightText
        ColumnHeadersCellStyle.WrapMode = DataGridViewTriState.True


        Dim DefaultCellStyle1 As New DataGridViewCellStyle
        DefaultCellStyle1.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        DefaultCellStyle1.ForeColor = Drawing.Color.FromArgb(51, 102, 153)
        DefaultCellStyle1.FormatProvider = dtFormat
        DefaultCellStyle1.SelectionBackColor = Drawing.Color.FromArgb(237, 237, 237)
        DefaultCellStyle1.SelectionForeColor = Drawing.Color.FromArgb(51, 102, 153)
        ' An empty NullValue makes cells holding null or DBNull show blank.
        DefaultCellStyle1.NullValue = ""

        ' Clicking a cell selects its whole column; FullRowSelect below switches this to row
        ' selection.
        c.SelectionMode = DataGridViewSelectionMode.FullColumnSelect
        c.AllowUserToAddRows = False
        c.AllowUserToDeleteRows = False
        c.AllowUserToResizeColumns = False
        c.AllowUserToResizeRows = False
        c.AlternatingRowsDefaultCellStyle = AlternatingCellStyle
        c.BackgroundColor = Drawing.Color.White
        c.BorderColor = Drawing.Color.LightSteelBlue
        c.BorderStyle = BorderStyle.FixedSingle
        c.BorderWidth = 1
        c.CellBorderStyle = DataGridViewCellBorderStyle.None
        c.ColumnHeadersDefaultCellStyle = ColumnHeadersCellStyle
        c.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        c.ColumnHeadersHeight = 26
        ' Row headers are hidden, and the width of 50 takes effect only if a grid shows them
        ' again.
        c.RowHeadersVisible = False
        c.RowHeadersWidth = 50
        ' This later assignment replaces the None set above, so grids end up with single cell
        ' borders.
        c.CellBorderStyle = DataGridViewCellBorderStyle.Single
        c.RowsDefaultCellStyle = DefaultCellStyle1
        ' Only a vertical scroll bar by default; BothScroolBars adds the horizontal one.
        c.ScrollBars = ScrollBars.Vertical
    End Sub

    ''' <summary>
    ''' aplica o estilo por defeito
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Private Sub NewDefaultStyle(ByVal c As DataGridView)

        ' Compared with ApplyDefaultStyles, this look uses a 3D border, dim grey row text, no
        ' pt-PT format provider and no alternating style. It leaves selection mode and border
        ' width as they are.
        Dim DefaultceStyle As New DataGridViewCellStyle()

        DefaultceStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DefaultceStyle.BackColor = Drawing.SystemColors.Control
        DefaultceStyle.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        DefaultceStyle.ForeColor = Drawing.Color.Black
        DefaultceStyle.SelectionBackColor = Drawing.SystemColors.Highlight
        DefaultceStyle.SelectionForeColor = Drawing.SystemColors.HighlightText
        DefaultceStyle.WrapMode = DataGridViewTriState.True


        Dim LinhasDefaultceStyle As New DataGridViewCellStyle()
        LinhasDefaultceStyle.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        LinhasDefaultceStyle.ForeColor = Drawing.Color.DimGray
        LinhasDefaultceStyle.SelectionBackColor = Drawing.Color.FromArgb(237, 237, 237)
        LinhasDefaultceStyle.SelectionForeColor = Drawing.Color.FromArgb(51, 102, 153)
        LinhasDefaultceStyle.NullValue = ""

        c.AllowUserToAddRows = False
        c.AllowUserToDeleteRows = False
        c.AllowUserToResizeColumns = False
        c.AllowUserToResizeRows = False
        c.BackgroundColor = Drawing.Color.White
        c.BorderColor = Drawing.Color.LightSteelBlue
        c.BorderStyle = BorderStyle.Fixed3D
        ' Cell borders stay off here, whereas the defaults end with single borders.
        c.CellBorderStyle = DataGridViewCellBorderStyle.None
        c.ColumnHeadersDefaultCellStyle = DefaultceStyle
        c.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        c.ColumnHeadersHeight = 26
        c.RowHeadersVisible = False
        c.RowHeadersWidth = 50
        c.RowsDefaultCellStyle = LinhasDefaultceStyle
        c.ScrollBars = ScrollBars.Vertical

    End Sub

    ''' <summary>
    ''' Aplica o Estilo dado a um DataGridView.
    ''' </summary>
    ''' <param name="c">DataGridView a ser estilado</param>
    ''' <remarks></remarks>
    Public Overloads Sub Apply(ByVal c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)

    End Sub
#Region "Outros Estilos que se podem aplicar facilmente à DataGridView"
    ''' <summary>
    ''' Scrool bar para o dataview
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Private Sub BothScroolBars(ByVal c As DataGridView)
        c.ScrollBars = ScrollBars.Both
    End Sub

    ''' <summary>
    ''' selecionar uma linha apartir da primeira coluna 
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Private Sub FullRowSelect(ByVal c As DataGridView)
        c.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    ''' <summary>
    ''' apagar e eliminar
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Private Sub AllowUserToInsertAndDelete(ByVal c As DataGridView)
        ' Reverses the defaults that block adding and deleting rows.
        c.AllowUserToAddRows = True
        c.AllowUserToDeleteRows = True
    End Sub

    ''' <summary>
    ''' não permite alternar as cores da linhas
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Private Sub NoAlternatingRows(ByVal c As DataGridView)
        ' An empty cell style carries no values of its own, so alternating rows fall back to the
        ' rows default and every row looks alike. Silver single cell borders then separate the
        ' rows instead.
        c.AlternatingRowsDefaultCellStyle = New DataGridViewCellStyle()
        c.GridColor = Drawing.Color.Silver
        c.BorderWidth = 1
        c.CellBorderStyle = DataGridViewCellBorderStyle.Single
    End Sub

    ''' <summary>
    ''' Desenha um border em toda a datagridview por defeito
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Private Sub BorderPopUp(ByVal c As DataGridView)
        ' Sets the same border as ApplyDefaultStyles, so it restores that border over a different
        ' one, such as the Fixed3D border from NewDefaultStyle.
        c.BorderColor = Drawing.Color.LightSteelBlue
        c.BorderWidth = 1
        c.BorderStyle = BorderStyle.FixedSingle
    End Sub

    ''' <summary>
    ''' Styler para o cabeçalho do DataGridView
    ''' </summary>
    ''' <param name="c">DataGridView onde vamos alterar os estilos do header</param>
    ''' <remarks></remarks>
    Private Sub BlackTextHeader(ByVal c As DataGridView)
        ' Rebuilds the default header style with bold black text but without the pt-PT format
        ' provider, and replaces the grid's header style with it.
        Dim ColumnHeadersCellStyle As New DataGridViewCellStyle()
        ColumnHeadersCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColumnHeadersCellStyle.BackColor = Drawing.SystemColors.Control
        ColumnHeadersCellStyle.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        ColumnHeadersCellStyle.ForeColor = Drawing.Color.Black
        ColumnHeadersCellStyle.SelectionBackColor = Drawing.SystemColors.Highlight
        ColumnHeadersCellStyle.SelectionForeColor = Drawing.SystemColors.HighlightText
        ColumnHeadersCellStyle.WrapMode = DataGridViewTriState.True
        c.ColumnHeadersDefaultCellStyle = ColumnHeadersCellStyle
    End Sub

#End Region
End Class
