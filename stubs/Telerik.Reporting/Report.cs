// Stands in for Telerik Reporting's report object model (Telerik.Reporting): reports, sections,
// groups and the items the report designers place in them, plus report books and report sources.
// Processing.ReportProcessor renders them to PDF.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing.Printing;
using Telerik.Reporting.Drawing;
using Telerik.Reporting.Drawing.Shapes;

namespace Telerik.Reporting
{
    [Flags]
    public enum AnchoringStyles { None = 0, Top = 1, Bottom = 2, Left = 4, Right = 8 }

    public enum DockingStyle { None, Top, Bottom, Left, Right, Fill }

    public class ReportItemBase
    {
        public string Name { get; set; }
        public string StyleName { get; set; }
        public Style Style { get; } = new Style();
        public ItemCollection Items { get; } = new ItemCollection();
    }

    public class ReportItem : ReportItemBase
    {
        public PointU Location { get; set; }
        public SizeU Size { get; set; }
        public AnchoringStyles Anchoring { get; set; }
        public DockingStyle Docking { get; set; }
        public bool KeepTogether { get; set; }
        public ObjectCollection<Binding> Bindings { get; } = new ObjectCollection<Binding>();
    }

    /// <summary>Sets an item's property from an expression, e.g. ("DataSource", "= Fields.X").</summary>
    public class Binding
    {
        public Binding(string propertyPath, string expression) { PropertyPath = propertyPath; Expression = expression; }
        public string PropertyPath { get; }
        public string Expression { get; }
    }

    public class TextItemBase : ReportItem
    {
        /// <summary>Literal text, or an expression starting with "=".</summary>
        public string Value { get; set; }
        public string Format { get; set; }
        public bool CanGrow { get; set; } = true;
        public bool TextWrap { get; set; } = true;
    }

    public class TextBox : TextItemBase { }

    public class HtmlTextBox : TextItemBase { }

    public class PictureBox : ReportItem
    {
        /// <summary>An image, its bytes, or an expression giving one.</summary>
        public object Value { get; set; }
        public string MimeType { get; set; }
        public ImageSizeMode Sizing { get; set; }
    }

    public class Shape : ReportItem
    {
        public IShapeType ShapeType { get; set; }
        public bool Stretch { get; set; }
    }

    public class Panel : ReportItem { }

    public class SubReport : ReportItem
    {
        public ReportSource ReportSource { get; set; }
    }

    public class Table : ReportItem
    {
        /// <summary>The rows; when unset, a "DataSource" binding gives them.</summary>
        public object DataSource { get; set; }
        public TableBody Body { get; } = new TableBody();
        public ObjectCollection<TableGroup> ColumnGroups { get; } = new ObjectCollection<TableGroup>();
        /// <summary>One per body row; a group with a grouping repeats its row for every data row.</summary>
        public ObjectCollection<TableGroup> RowGroups { get; } = new ObjectCollection<TableGroup>();
        public bool ColumnHeadersPrintOnEveryPage { get; set; }
        public bool RowHeadersPrintOnEveryPage { get; set; }
    }

    public class TableBody
    {
        internal readonly Dictionary<(int Row, int Column), ReportItem> Cells = new Dictionary<(int, int), ReportItem>();
        public ObjectCollection<TableBodyColumn> Columns { get; } = new ObjectCollection<TableBodyColumn>();
        public ObjectCollection<TableBodyRow> Rows { get; } = new ObjectCollection<TableBodyRow>();

        public void SetCellContent(int rowIndex, int columnIndex, ReportItem item)
        {
            Cells[(rowIndex, columnIndex)] = item;
        }
    }

    public class TableBodyColumn
    {
        public TableBodyColumn(Unit width) { Width = width; }
        public Unit Width { get; }
    }

    public class TableBodyRow
    {
        public TableBodyRow(Unit height) { Height = height; }
        public Unit Height { get; }
    }

    public class TableGroup
    {
        public string Name { get; set; }
        public ObjectCollection<Grouping> Groupings { get; } = new ObjectCollection<Grouping>();
    }

    /// <summary>A grouping expression; Nothing groups each data row on its own (a detail group).</summary>
    public class Grouping
    {
        public Grouping(string expression) { Expression = expression; }
        public string Expression { get; }
    }

    public class ReportSectionBase : ReportItemBase
    {
        public Unit Height { get; set; }
    }

    public class PageHeaderSection : ReportSectionBase { }
    public class PageFooterSection : ReportSectionBase { }
    public class GroupHeaderSection : ReportSectionBase { }
    public class GroupFooterSection : ReportSectionBase { }
    public class DetailSection : ReportSectionBase { }

    public class Group
    {
        public string Name { get; set; }
        public GroupHeaderSection GroupHeader { get; set; }
        public GroupFooterSection GroupFooter { get; set; }
    }

    public class PageSettings
    {
        public bool Landscape { get; set; }
        public MarginsU Margins { get; set; }
        public PaperKind PaperKind { get; set; } = PaperKind.A4;
    }

    public interface IReportDocument
    {
        string DocumentName { get; set; }
        IEnumerable<Report> Reports { get; }
    }

    public class Report : ReportItemBase, IReportDocument, ISupportInitialize
    {
        /// <summary>One object (one data row) or a list of them; the detail section repeats per row.</summary>
        public object DataSource { get; set; }
        public string DocumentName { get; set; }
        public Unit Width { get; set; }
        public PageSettings PageSettings { get; } = new PageSettings();
        public ObjectCollection<Group> Groups { get; } = new ObjectCollection<Group>();
        public ObjectCollection<StyleRule> StyleSheet { get; } = new ObjectCollection<StyleRule>();

        public IEnumerable<Report> Reports { get { yield return this; } }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    /// <summary>Reports rendered one after the other, each from a new page.</summary>
    public class ReportBook : IReportDocument
    {
        public string DocumentName { get; set; }
        public ObjectCollection<Report> Reports { get; } = new ObjectCollection<Report>();
        IEnumerable<Report> IReportDocument.Reports => Reports;
    }

    public abstract class ReportSource { }

    public class InstanceReportSource : ReportSource
    {
        public IReportDocument ReportDocument { get; set; }
    }

    /// <summary>The item lists of reports, sections, groups and style sheets.</summary>
    public class ObjectCollection<T> : Collection<T>
    {
        public void AddRange(params T[] items)
        {
            foreach (var item in items) Add(item);
        }
    }

    public class ItemCollection : ObjectCollection<ReportItemBase>
    {
        /// <summary>The items with the name, among these items or, when recursive, also inside them.</summary>
        public ReportItemBase[] Find(string name, bool recursive)
        {
            var found = new List<ReportItemBase>();
            foreach (var item in this)
            {
                if (item.Name == name) found.Add(item);
                if (recursive) found.AddRange(item.Items.Find(name, true));
            }
            return found.ToArray();
        }
    }
}
