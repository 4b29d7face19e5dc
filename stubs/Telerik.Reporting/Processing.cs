// Stands in for Telerik Reporting's Telerik.Reporting.Processing: ReportProcessor.RenderReport
// renders a report (or book) to PDF through PdfSharpCore. Sections are laid out top to bottom in
// bands: group headers, the detail section once per data row, group footers; tables repeat their
// detail rows per row of their data; subreports are laid out in place. Text items show their
// values with "= Fields.X", "= Sum(Fields.X)", "= Now()" and "= RowNumber()" filled in. The page
// header and footer are painted on every page.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using PdfSharpCore.Drawing;
using PdfSharpCore.Pdf;
using Telerik.Reporting.Drawing;
using Telerik.Reporting.Drawing.Shapes;

namespace Telerik.Reporting.Processing
{
    public class RenderingResult
    {
        internal RenderingResult(byte[] documentBytes) { DocumentBytes = documentBytes; }
        public byte[] DocumentBytes { get; }
    }

    public class ReportProcessor
    {
        /// <summary>Renders the source's report document; only the "PDF" format is available.</summary>
        public RenderingResult RenderReport(string format, ReportSource reportSource, Hashtable deviceInfo)
        {
            if (!string.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase))
                throw new NotSupportedException("Rendering format " + format + " is not available.");
            // Only an InstanceReportSource works here, and any other source fails this cast, while
            // Telerik also renders type, URI and XML sources. deviceInfo is never read.
            var document = ((InstanceReportSource)reportSource).ReportDocument;
            return new RenderingResult(new PdfRenderer().Render(document.Reports));
        }
    }

    internal class Context
    {
        public object Item;
        public IList<object> Rows;
        public int RowNumber;
    }

    internal class Cell
    {
        public double X, Y, W, H;
        public ReportItem Item;
        public string Text;
        public object Image;
    }

    internal class Block
    {
        public double Height;
        public List<Cell> Cells = new List<Cell>();
    }

    internal class PdfRenderer
    {
        private const string FontFamily = "DejaVu Sans";
        private static readonly Regex FieldRx = new Regex(@"^Fields\.(\w+)$", RegexOptions.IgnoreCase);
        private static readonly Regex SumRx = new Regex(@"^Sum\(\s*Fields\.(\w+)\s*\)$", RegexOptions.IgnoreCase);
        private static readonly Regex NowRx = new Regex(@"^Now\(\s*\)$", RegexOptions.IgnoreCase);
        private static readonly Regex RowNumberRx = new Regex(@"^RowNumber\(\s*\)$", RegexOptions.IgnoreCase);

        private readonly Dictionary<(double, bool), XFont> fonts = new Dictionary<(double, bool), XFont>();

        public byte[] Render(IEnumerable<Report> reports)
        {
            var doc = new PdfDocument();
            foreach (var report in reports) RenderReport(doc, report);
            using (var ms = new MemoryStream())
            {
                doc.Save(ms, false);
                return ms.ToArray();
            }
        }

        private void RenderReport(PdfDocument doc, Report report)
        {
            var settings = report.PageSettings;
            // The paper is always A4 (only Landscape is read), where Telerik follows the paper
            // kind or size in the page settings.
            double pageWidth = 595.28, pageHeight = 841.89; // A4
            if (settings.Landscape) { var w = pageWidth; pageWidth = pageHeight; pageHeight = w; }
            var margins = settings.Margins;
            var rows = Rows(report.DataSource);
            var first = new Context { Item = rows.FirstOrDefault(), Rows = rows, RowNumber = 1 };
            // Page header and footer are filled once, from the first data row, and painted
            // unchanged on every page. Telerik evaluates them per page, page numbers included.
            var header = report.Items.OfType<PageHeaderSection>().SelectMany(s => SectionBlocks(s, first)).ToList();
            var footer = report.Items.OfType<PageFooterSection>().SelectMany(s => SectionBlocks(s, first)).ToList();
            double top = margins.Top.Points + header.Sum(b => b.Height);
            double footerTop = pageHeight - margins.Bottom.Points - footer.Sum(b => b.Height);

            XGraphics gfx = null;
            double y = top;
            foreach (var block in ReportBody(report))
            {
                if (gfx == null || (y + block.Height > footerTop && y > top))
                {
                    gfx?.Dispose();
                    gfx = NewPage(doc, pageWidth, pageHeight, margins, header, footer, footerTop);
                    y = top;
                }
                Paint(gfx, block, margins.Left.Points, y);
                y += block.Height;
            }
            if (gfx == null) gfx = NewPage(doc, pageWidth, pageHeight, margins, header, footer, footerTop);
            gfx.Dispose();
        }

        private XGraphics NewPage(PdfDocument doc, double width, double height, MarginsU margins,
                                  List<Block> header, List<Block> footer, double footerTop)
        {
            var page = doc.AddPage();
            page.Width = XUnit.FromPoint(width);
            page.Height = XUnit.FromPoint(height);
            var gfx = XGraphics.FromPdfPage(page);
            double y = margins.Top.Points;
            foreach (var b in header) { Paint(gfx, b, margins.Left.Points, y); y += b.Height; }
            y = footerTop;
            foreach (var b in footer) { Paint(gfx, b, margins.Left.Points, y); y += b.Height; }
            return gfx;
        }

        /// <summary>Group headers, the detail section per data row, then group footers innermost first.</summary>
        private IEnumerable<Block> ReportBody(Report report)
        {
            var rows = Rows(report.DataSource);
            var all = new Context { Item = rows.FirstOrDefault(), Rows = rows, RowNumber = 1 };
            // The groupings are never read. Each group header is emitted once before all rows and
            // each footer once after them, where Telerik repeats them for each group value.
            foreach (var g in report.Groups.Where(g => g.GroupHeader != null))
                foreach (var b in SectionBlocks(g.GroupHeader, all)) yield return b;
            foreach (var detail in report.Items.OfType<DetailSection>())
                for (int i = 0; i < rows.Count; i++)
                    foreach (var b in SectionBlocks(detail, new Context { Item = rows[i], Rows = rows, RowNumber = i + 1 }))
                        yield return b;
            foreach (var g in report.Groups.Reverse().Where(g => g.GroupFooter != null))
                foreach (var b in SectionBlocks(g.GroupFooter, all)) yield return b;
        }

        private static IList<object> Rows(object dataSource)
        {
            if (dataSource is IEnumerable list && !(dataSource is string)) return list.Cast<object>().ToList();
            return new[] { dataSource };
        }

        /// <summary>
        /// A section's plain items make one band; each table or subreport in it adds its own bands
        /// below, so that they can run over several pages.
        /// </summary>
        private IEnumerable<Block> SectionBlocks(ReportSectionBase section, Context ctx)
        {
            if (!section.Style.Visible) yield break;
            var plain = new Block();
            var flowing = new List<(ReportItem Item, double X)>();
            Collect(section.Items, 0, 0, plain, flowing, ctx);
            if (flowing.Count == 0)
            {
                // Items keep their designed height. Telerik grows a text box that has CanGrow set
                // so that it fits its text.
                plain.Height = section.Height.Points;
                yield return plain;
                yield break;
            }
            if (plain.Cells.Count > 0)
            {
                plain.Height = plain.Cells.Max(c => c.Y + c.H);
                yield return plain;
            }
            foreach (var (item, x) in flowing.OrderBy(f => f.Item.Location.Y.Points))
            {
                var blocks = item is Table table ? TableBlocks(table, x, ctx) : SubReportBlocks((SubReport)item, x);
                foreach (var b in blocks) yield return b;
            }
        }

        private void Collect(IEnumerable<ReportItemBase> items, double dx, double dy, Block plain,
                             List<(ReportItem, double)> flowing, Context ctx)
        {
            foreach (var item in items.OfType<ReportItem>().Where(i => i.Style.Visible))
            {
                double x = dx + item.Location.X.Points, y = dy + item.Location.Y.Points;
                if (item is Table || item is SubReport)
                {
                    flowing.Add((item, x));
                    continue;
                }
                plain.Cells.Add(MakeCell(item, x, y, item.Size.Width.Points, item.Size.Height.Points, ctx));
                if (item is Panel) Collect(item.Items, x, y, plain, flowing, ctx);
            }
        }

        private IEnumerable<Block> TableBlocks(Table table, double x, Context ctx)
        {
            var data = table.DataSource ?? table.Bindings.Where(b => b.PropertyPath == "DataSource")
                                                         .Select(b => Evaluate(b.Expression, ctx)).FirstOrDefault();
            var rows = data == null ? new List<object>() : Rows(data);
            var widths = table.Body.Columns.Select(c => c.Width.Points).ToArray();
            for (int r = 0; r < table.Body.Rows.Count; r++)
            {
                // Rows of a group with groupings repeat once per data row without any grouping by
                // value. Other rows appear once with the first data row.
                bool detail = r < table.RowGroups.Count && table.RowGroups[r].Groupings.Count > 0;
                var contexts = detail
                    ? rows.Select((row, i) => new Context { Item = row, Rows = rows, RowNumber = i + 1 })
                    : new[] { new Context { Item = rows.FirstOrDefault(), Rows = rows } };
                foreach (var rowCtx in contexts)
                {
                    var block = new Block { Height = table.Body.Rows[r].Height.Points };
                    double cx = x;
                    for (int c = 0; c < widths.Length; c++)
                    {
                        if (table.Body.Cells.TryGetValue((r, c), out var item) && item.Style.Visible)
                            block.Cells.Add(MakeCell(item, cx, 0, widths[c], block.Height, rowCtx));
                        cx += widths[c];
                    }
                    yield return block;
                }
            }
        }

        private IEnumerable<Block> SubReportBlocks(SubReport subReport, double x)
        {
            var document = (subReport.ReportSource as InstanceReportSource)?.ReportDocument;
            if (document == null) yield break;
            foreach (var report in document.Reports)
                foreach (var b in ReportBody(report))
                {
                    foreach (var c in b.Cells) c.X += x;
                    yield return b;
                }
        }

        private Cell MakeCell(ReportItem item, double x, double y, double w, double h, Context ctx)
        {
            var cell = new Cell { X = x, Y = y, W = w, H = h, Item = item };
            if (item is TextItemBase text)
            {
                var value = Evaluate(text.Value, ctx);
                cell.Text = value == null ? "" :
                    string.IsNullOrEmpty(text.Format) ? Convert.ToString(value, CultureInfo.CurrentCulture)
                                                       : string.Format(CultureInfo.CurrentCulture, text.Format, value);
            }
            else if (item is PictureBox picture)
            {
                cell.Image = picture.Value is string expression ? Evaluate(expression, ctx) : picture.Value;
            }
            return cell;
        }

        private static object Evaluate(string expression, Context ctx)
        {
            var text = (expression ?? "").Trim();
            if (!text.StartsWith("=")) return expression;
            text = text.Substring(1).Trim();
            Match m;
            if ((m = FieldRx.Match(text)).Success) return Field(ctx.Item, m.Groups[1].Value);
            if ((m = SumRx.Match(text)).Success)
            {
                var name = m.Groups[1].Value;
                return ctx.Rows.Where(r => r != null).Sum(r => Convert.ToDouble(Field(r, name) ?? 0.0));
            }
            if (NowRx.IsMatch(text)) return DateTime.Now;
            if (RowNumberRx.IsMatch(text)) return ctx.RowNumber;
            // Any other expression throws here, while Telerik has a full expression language.
            throw new NotSupportedException("Expression not supported: " + expression);
        }

        private static object Field(object row, string name)
        {
            if (row == null) return null;
            var property = row.GetType().GetProperty(name, BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase);
            if (property == null)
                throw new InvalidOperationException("The data has no field '" + name + "'.");
            return property.GetValue(row, null);
        }

        private void Paint(XGraphics gfx, Block block, double dx, double dy)
        {
            foreach (var cell in block.Cells)
            {
                var style = cell.Item.Style;
                var rect = new XRect(dx + cell.X, dy + cell.Y, cell.W, cell.H);
                if (style.BackgroundColor.A > 0) gfx.DrawRectangle(new XSolidBrush(ToX(style.BackgroundColor)), rect);
                if (cell.Item is Shape shape)
                {
                    DrawLine(gfx, shape, rect);
                    continue;
                }
                DrawBorders(gfx, style, rect);
                if (cell.Image != null) DrawImage(gfx, (PictureBox)cell.Item, cell.Image, rect);
                if (!string.IsNullOrEmpty(cell.Text)) DrawText(gfx, (TextItemBase)cell.Item, cell.Text, rect);
            }
        }

        private static void DrawLine(XGraphics gfx, Shape shape, XRect rect)
        {
            var style = shape.Style;
            var color = style.LineColor.A > 0 ? style.LineColor : style.Color.A > 0 ? style.Color : System.Drawing.Color.Black;
            var pen = new XPen(ToX(color), style.LineWidth.Points);
            if ((shape.ShapeType as LineShape)?.Direction == LineDirection.NS)
                gfx.DrawLine(pen, rect.X + rect.Width / 2, rect.Top, rect.X + rect.Width / 2, rect.Bottom);
            else
                gfx.DrawLine(pen, rect.Left, rect.Y + rect.Height / 2, rect.Right, rect.Y + rect.Height / 2);
        }

        private static void DrawBorders(XGraphics gfx, Style style, XRect r)
        {
            void Side(BorderType? type, System.Drawing.Color? color, Unit? width, double x1, double y1, double x2, double y2)
            {
                var t = type ?? style.BorderStyle.Default ?? BorderType.None;
                if (t == BorderType.None) return;
                var pen = new XPen(ToX(color ?? style.BorderColor.Default ?? System.Drawing.Color.Black),
                                   (width ?? style.BorderWidth.Default)?.Points ?? 0.5);
                // Double borders are drawn as one plain line, where Telerik draws two.
                if (t == BorderType.Dotted) pen.DashStyle = XDashStyle.Dot;
                if (t == BorderType.Dashed) pen.DashStyle = XDashStyle.Dash;
                gfx.DrawLine(pen, x1, y1, x2, y2);
            }
            var s = style.BorderStyle; var c = style.BorderColor; var w = style.BorderWidth;
            Side(s.Top, c.Top, w.Top, r.Left, r.Top, r.Right, r.Top);
            Side(s.Bottom, c.Bottom, w.Bottom, r.Left, r.Bottom, r.Right, r.Bottom);
            Side(s.Left, c.Left, w.Left, r.Left, r.Top, r.Left, r.Bottom);
            Side(s.Right, c.Right, w.Right, r.Right, r.Top, r.Right, r.Bottom);
        }

        private static void DrawImage(XGraphics gfx, PictureBox picture, object value, XRect rect)
        {
            byte[] bytes = value as byte[];
            if (value is System.Drawing.Image image)
                using (var ms = new MemoryStream())
                {
                    image.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
                    bytes = ms.ToArray();
                }
            if (bytes == null || bytes.Length == 0) return;
            var x = XImage.FromStream(() => new MemoryStream(bytes));
            if (picture.Sizing == ImageSizeMode.Stretch)
            {
                gfx.DrawImage(x, rect);
                return;
            }
            // In Normal mode an image larger than the box is shrunk to fit and centred. Telerik
            // places it at the top left at its own size and clips it.
            double scale = Math.Min(1, Math.Min(rect.Width / x.PointWidth, rect.Height / x.PointHeight));
            if (picture.Sizing == ImageSizeMode.ScaleProportional) scale = Math.Min(rect.Width / x.PointWidth, rect.Height / x.PointHeight);
            double w = x.PointWidth * scale, h = x.PointHeight * scale;
            gfx.DrawImage(x, rect.X + (rect.Width - w) / 2, rect.Y + (rect.Height - h) / 2, w, h);
        }

        private void DrawText(XGraphics gfx, TextItemBase item, string text, XRect rect)
        {
            var style = item.Style;
            // Font.Name is not read, so every text uses the DejaVu Sans family, where Telerik uses
            // the style's font.
            var font = Font(style.Font.Size.Points, style.Font.Bold);
            var brush = new XSolidBrush(ToX(style.Color.A > 0 ? style.Color : System.Drawing.Color.Black));
            var p = style.Padding;
            var inner = new XRect(rect.X + p.Left.Points, rect.Y + p.Top.Points,
                                  Math.Max(1, rect.Width - p.Left.Points - p.Right.Points),
                                  Math.Max(1, rect.Height - p.Top.Points - p.Bottom.Points));
            var lines = item.TextWrap ? Wrap(gfx, text, font, inner.Width) : text.Split('\n').ToList();
            double lineHeight = font.GetHeight();
            double total = lineHeight * lines.Count;
            double y = style.VerticalAlign == VerticalAlign.Top ? inner.Y
                     : style.VerticalAlign == VerticalAlign.Bottom ? inner.Bottom - total
                     : inner.Y + (inner.Height - total) / 2;
            y = Math.Max(inner.Y, y);
            foreach (var line in lines)
            {
                double width = gfx.MeasureString(line, font).Width;
                double x = style.TextAlign == HorizontalAlign.Right ? inner.Right - width
                         : style.TextAlign == HorizontalAlign.Center ? inner.X + (inner.Width - width) / 2
                         : inner.X;
                gfx.DrawString(line, font, brush, new XPoint(x, y), XStringFormats.TopLeft);
                y += lineHeight;
            }
        }

        private static List<string> Wrap(XGraphics gfx, string text, XFont font, double width)
        {
            var lines = new List<string>();
            foreach (var paragraph in text.Replace("\r", "").Split('\n'))
            {
                var current = "";
                foreach (var word in paragraph.Split(' '))
                {
                    var candidate = current.Length == 0 ? word : current + " " + word;
                    if (current.Length > 0 && gfx.MeasureString(candidate, font).Width > width)
                    {
                        lines.Add(current);
                        current = word;
                    }
                    else current = candidate;
                }
                lines.Add(current);
            }
            return lines;
        }

        private XFont Font(double size, bool bold)
        {
            if (!fonts.TryGetValue((size, bold), out var font))
                fonts[(size, bold)] = font = new XFont(FontFamily, size, bold ? XFontStyle.Bold : XFontStyle.Regular);
            return font;
        }

        private static XColor ToX(System.Drawing.Color c) => XColor.FromArgb(c.A, c.R, c.G, c.B);
    }
}
