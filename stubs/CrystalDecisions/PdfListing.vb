' Part of the Crystal Reports stand-in: writes the PDF that ReportDocument.ExportToStream returns,
' as a listing of headings, lines and data tables on A4 landscape pages (PdfSharpCore).
Imports System.IO
Imports PdfSharpCore.Drawing
Imports PdfSharpCore.Pdf

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>
    ''' Keeps one page, one graphics context and a vertical cursor _y. Each writer calls Room first,
    ''' which starts a new page when the next item would pass the bottom margin, then draws and
    ''' moves _y down. Save disposes the graphics, so nothing can be written after it. Unlike
    ''' Crystal Reports, which renders the report's designed layout, the export here is only this
    ''' plain listing of the data.
    ''' </summary>
    Friend Class PdfListing
        Private Const FontFamily As String = "DejaVu Sans"
        Private Const Margin As Double = 36
        Private Const LineHeight As Double = 11
        Private Const CellPadding As Double = 6

        Private ReadOnly _doc As New PdfDocument
        Private ReadOnly _font As New XFont(FontFamily, 8)
        Private ReadOnly _bold As New XFont(FontFamily, 8, XFontStyle.Bold)
        Private _page As PdfPage
        Private _gfx As XGraphics
        Private _y As Double

        Public Sub New()
            NewPage()
        End Sub

        Private ReadOnly Property Width As Double
            Get
                Return _page.Width.Point - 2 * Margin
            End Get
        End Property

        Private Sub NewPage()
            If _gfx IsNot Nothing Then _gfx.Dispose()
            _page = _doc.AddPage()
            _page.Width = XUnit.FromMillimeter(297)
            _page.Height = XUnit.FromMillimeter(210)
            _gfx = XGraphics.FromPdfPage(_page)
            _y = Margin
        End Sub

        Private Sub Room(height As Double)
            If _y + height > _page.Height.Point - Margin Then NewPage()
        End Sub

        Private Sub Draw(text As String, font As XFont, x As Double, w As Double)
            _gfx.DrawString(text, font, XBrushes.Black, New XRect(x, _y, w, LineHeight), XStringFormats.TopLeft)
        End Sub

        Public Sub Heading(text As String, size As Double)
            Dim f As New XFont(FontFamily, size, XFontStyle.Bold)
            Room(size * 2)
            _y += size * 0.6
            _gfx.DrawString(text, f, XBrushes.Black, New XRect(Margin, _y, Width, size * 1.3), XStringFormats.TopLeft)
            _y += size * 1.4
        End Sub

        ''' <summary>Writes the text, wrapped at word boundaries to the page width.</summary>
        Public Sub Line(text As String, Optional bold As Boolean = False)
            Dim f = If(bold, _bold, _font)
            Dim current = ""
            For Each word In text.Split(" "c)
                Dim candidate = If(current.Length = 0, word, current & " " & word)
                If current.Length > 0 AndAlso _gfx.MeasureString(candidate, f).Width > Width Then
                    Room(LineHeight)
                    Draw(current, f, Margin, Width)
                    _y += LineHeight
                    current = word
                Else
                    current = candidate
                End If
            Next
            Room(LineHeight)
            Draw(current, f, Margin, Width)
            _y += LineHeight
        End Sub

        ''' <summary>
        ''' Lists the table's rows under its name: as a grid when its columns fit the page width,
        ''' otherwise one "column: value" line per row.
        ''' </summary>
        Public Sub Table(name As String, data As DataTable)
            If data Is Nothing Then
                Line(name & ": sem dados", True)
                Return
            End If
            Line(String.Format("{0}: {1} linha(s)", name, data.Rows.Count), True)
            Dim cols = data.Columns.Count
            Dim rows As New List(Of String())
            For Each r As DataRow In data.Rows
                rows.Add(Enumerable.Range(0, cols).Select(Function(i) Texto(r(i))).ToArray())
            Next
            Dim widths(cols - 1) As Double
            For i = 0 To cols - 1
                widths(i) = _gfx.MeasureString(data.Columns(i).ColumnName, _bold).Width
                For Each r In rows
                    widths(i) = Math.Max(widths(i), _gfx.MeasureString(r(i), _font).Width)
                Next
                widths(i) += CellPadding
            Next
            If widths.Sum() > Width Then
                Dim n = 0
                For Each r In rows
                    n += 1
                    Line(n & ") " & String.Join(" | ", Enumerable.Range(0, cols).Select(Function(i) data.Columns(i).ColumnName & ": " & r(i))))
                Next
                Return
            End If
            Dim header = Enumerable.Range(0, cols).Select(Function(i) data.Columns(i).ColumnName).ToArray()
            GridRow(header, widths, _bold)
            _gfx.DrawLine(XPens.Gray, Margin, _y, Margin + widths.Sum(), _y)
            For Each r In rows
                GridRow(r, widths, _font)
            Next
        End Sub

        Private Sub GridRow(cells As String(), widths As Double(), font As XFont)
            Room(LineHeight)
            Dim x = Margin
            For i = 0 To cells.Length - 1
                Draw(cells(i), font, x, widths(i))
                x += widths(i)
            Next
            _y += LineHeight
        End Sub

        Private Shared Function Texto(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is Byte() Then Return String.Format("[imagem, {0} bytes]", CType(value, Byte()).Length)
            Return Convert.ToString(value)
        End Function

        Public Sub Save(stream As Stream)
            _gfx.Dispose()
            _doc.Save(stream, False)
        End Sub
    End Class

End Namespace
