// Stands in for Visual WebGUI (Gizmox.WebGUI.Forms): the grid, its columns, rows and cells on System.Windows.Forms,
// with the web paging values and the extended column headers (rows of controls above the column headers).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Reflection;
using Gizmox.WebGUI.Common.Resources;
using WF = System.Windows.Forms;

namespace Gizmox.WebGUI.Forms
{
    public class DataGridView : WF.DataGridView, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public bool AllowDragTargetsPropagation { get; set; }
        public void UnregisterClientAction() { }
        public new BorderStyle BorderStyle { get => (BorderStyle)base.BorderStyle; set => base.BorderStyle = Map.Border(value); }
        /// <summary>FullColumnSelect becomes FullRowSelect: WinForms refuses it beside sortable columns, and the code reads the grids by row.</summary>
        public new DataGridViewSelectionMode SelectionMode
        {
            get => (DataGridViewSelectionMode)base.SelectionMode;
            set => base.SelectionMode = value == DataGridViewSelectionMode.FullColumnSelect ? WF.DataGridViewSelectionMode.FullRowSelect : (WF.DataGridViewSelectionMode)value;
        }
        public new DataGridViewCellBorderStyle CellBorderStyle { get => (DataGridViewCellBorderStyle)base.CellBorderStyle; set => base.CellBorderStyle = Map.CellBorder(value); }

        /// <summary>Rows per web page; a desktop grid scrolls through all rows.</summary>
        public int ItemsPerPage { get; set; }
        public bool UseInternalPaging { get; set; }

        /// <summary>The page (from 1) whose first row is scrolled into view.</summary>
        public int CurrentPage
        {
            get => ItemsPerPage > 0 && FirstDisplayedScrollingRowIndex > 0 ? FirstDisplayedScrollingRowIndex / ItemsPerPage + 1 : 1;
            set
            {
                int row = ItemsPerPage > 0 ? (value - 1) * ItemsPerPage : 0;
                if (row >= 0 && row < Rows.Count) FirstDisplayedScrollingRowIndex = row;
            }
        }

        WF.DataGridViewCell movingTo;
        /// <summary>Setting the cell that is current, or that it is moving to, changes nothing (Mono moves it anew and raises
        /// SelectionChanged again, so a handler that sets the current cell would never end). A cell of a hidden column makes its
        /// row current, as in Visual WebGUI; WinForms ignores it, so the row's first visible cell becomes current.</summary>
        public new WF.DataGridViewCell CurrentCell
        {
            get => base.CurrentCell;
            set
            {
                if (value != null && !value.OwningColumn.Visible)
                    value = value.OwningRow.Cells.Cast<WF.DataGridViewCell>().FirstOrDefault(c => c.OwningColumn.Visible) ?? value;
                if (value != null && (value == base.CurrentCell || value == movingTo)) return;
                movingTo = value;
                try { base.CurrentCell = value; } finally { movingTo = null; }
            }
        }

        public DataGridView()
        {
            RowTemplate = new DataGridViewRow();
            ExtendedColumnHeaders = new ExtendedColumnHeaders(this);
        }

        public ExtendedColumnHeaders ExtendedColumnHeaders { get; }

        protected override void OnLayout(WF.LayoutEventArgs e) { base.OnLayout(e); ExtendedColumnHeaders?.Layout(); }
        protected override void OnColumnWidthChanged(WF.DataGridViewColumnEventArgs e) { base.OnColumnWidthChanged(e); ExtendedColumnHeaders?.Layout(); }
        protected override void OnScroll(WF.ScrollEventArgs e) { base.OnScroll(e); ExtendedColumnHeaders?.Layout(); }

        protected override WF.DataGridViewColumnCollection CreateColumnsInstance() => new ColumnCollection(this);
        protected override WF.DataGridViewRowCollection CreateRowsInstance() => new RowCollection(this);

        bool addingValues;

        /// <summary>Mono raises CellValueChanged for each value of a row being added; as in .NET the values of a new row raise none.
        /// As in Visual WebGUI, rows may be moved while the rows are enumerated: the loop goes over the rows as they were.</summary>
        class RowCollection : WF.DataGridViewRowCollection, System.Collections.IEnumerable
        {
            readonly DataGridView grid;
            public RowCollection(DataGridView grid) : base(grid) { this.grid = grid; }

            System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() =>
                Enumerable.Range(0, Count).Select(i => this[i]).ToList().GetEnumerator();

            public override int Add(params object[] values)
            {
                grid.addingValues = true;
                try { return base.Add(values); } finally { grid.addingValues = false; }
            }
        }

        /// <summary>The columns a data source generates are Gizmox columns too (the code reads every column as one).</summary>
        class ColumnCollection : WF.DataGridViewColumnCollection
        {
            static readonly PropertyInfo autoGenerated = typeof(WF.DataGridViewColumn).GetProperty("AutoGenerated", BindingFlags.Instance | BindingFlags.NonPublic);

            public ColumnCollection(WF.DataGridView grid) : base(grid) { }

            public override int Add(WF.DataGridViewColumn column)
            {
                if (column is DataGridViewBand || !(autoGenerated?.GetValue(column) is true)) return base.Add(column);
                DataGridViewColumn own = column is WF.DataGridViewCheckBoxColumn ? new DataGridViewCheckBoxColumn()
                    : column is WF.DataGridViewImageColumn ? (DataGridViewColumn)new DataGridViewImageColumn() : new DataGridViewTextBoxColumn();
                own.Name = column.Name;
                own.HeaderText = column.HeaderText;
                own.DataPropertyName = column.DataPropertyName;
                own.ReadOnly = column.ReadOnly;
                own.ValueType = column.ValueType;
                autoGenerated.SetValue(own, true);
                return base.Add(own);
            }
        }

        // With extended headers the column titles are drawn below them.
        protected override void OnCellPainting(WF.DataGridViewCellPaintingEventArgs e)
        {
            base.OnCellPainting(e);
            int added = ExtendedColumnHeaders?.Added ?? 0;
            if (e.Handled || added == 0 || e.RowIndex != -1 || e.ColumnIndex < 0) return;
            e.Paint(e.ClipBounds, WF.DataGridViewPaintParts.All & ~WF.DataGridViewPaintParts.ContentForeground);
            var bounds = new Rectangle(e.CellBounds.X, e.CellBounds.Y + added, e.CellBounds.Width, e.CellBounds.Height - added);
            string align = e.CellStyle.Alignment.ToString();
            var flags = WF.TextFormatFlags.VerticalCenter | WF.TextFormatFlags.WordBreak
                | (align.EndsWith("Center") ? WF.TextFormatFlags.HorizontalCenter : align.EndsWith("Right") ? WF.TextFormatFlags.Right : WF.TextFormatFlags.Left);
            WF.TextRenderer.DrawText(e.Graphics, Convert.ToString(e.FormattedValue), e.CellStyle.Font, bounds, e.CellStyle.ForeColor, flags);
            e.Handled = true;
        }

        protected override void OnCellClick(WF.DataGridViewCellEventArgs e) => base.OnCellClick(Wrap(e));
        protected override void OnCellDoubleClick(WF.DataGridViewCellEventArgs e) => base.OnCellDoubleClick(Wrap(e));
        protected override void OnCellContentClick(WF.DataGridViewCellEventArgs e) => base.OnCellContentClick(Wrap(e));
        protected override void OnCellValueChanged(WF.DataGridViewCellEventArgs e)
        {
            if (addingValues) return;
            var args = (DataGridViewCellEventArgs)Wrap(e);
            base.OnCellValueChanged(args);
            cellValueChanged?.Invoke(this, args);
        }

        DataGridViewCellEventHandler cellValueChanged;
        /// <summary>With Visual WebGUI's argument type, so that a handler taking it is removed by RemoveHandler (a handler
        /// converted to WinForms' event type is a new delegate each time and would never be removed).</summary>
        public new event DataGridViewCellEventHandler CellValueChanged { add => cellValueChanged += value; remove => cellValueChanged -= value; }
        protected override void OnCellEndEdit(WF.DataGridViewCellEventArgs e) => base.OnCellEndEdit(Wrap(e));
        protected override void OnCellValidated(WF.DataGridViewCellEventArgs e) => base.OnCellValidated(Wrap(e));
        protected override void OnCellEnter(WF.DataGridViewCellEventArgs e) => base.OnCellEnter(Wrap(e));
        protected override void OnCellLeave(WF.DataGridViewCellEventArgs e) => base.OnCellLeave(Wrap(e));

        protected override void OnCellBeginEdit(WF.DataGridViewCellCancelEventArgs e)
        {
            var args = new DataGridViewCellCancelEventArgs(e.ColumnIndex, e.RowIndex) { Cancel = e.Cancel };
            base.OnCellBeginEdit(args);
            e.Cancel = args.Cancel;
        }

        static WF.DataGridViewCellEventArgs Wrap(WF.DataGridViewCellEventArgs e) =>
            e as DataGridViewCellEventArgs ?? new DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex);
    }

    /// <summary>A row or a column of a grid.</summary>
    public interface DataGridViewBand
    {
        Type DefaultHeaderCellType { get; set; }
        object Tag { get; set; }
        int Index { get; }
    }

    public class DataGridViewRow : WF.DataGridViewRow, DataGridViewBand { }
    public class DataGridViewColumnHeaderCell : WF.DataGridViewColumnHeaderCell { }

    /// <summary>A cell of a grid; every cell of a Gizmox column is one.</summary>
    public interface DataGridViewCell
    {
        object Value { get; set; }
        int ColumnIndex { get; }
        int RowIndex { get; }
        bool ReadOnly { get; set; }
        string ToolTipText { get; set; }
    }

    /// <summary>A text cell; setting the value it already holds changes nothing and raises no CellValueChanged (the code sets
    /// a row's computed cells from that event). In a column without a value type the text typed is kept as it is (Mono would
    /// convert it to the type of the value it replaces).</summary>
    public class DataGridViewTextBoxCell : WF.DataGridViewTextBoxCell, DataGridViewCell
    {
        protected override bool SetValue(int rowIndex, object value) => Equals(GetValue(rowIndex), value) || base.SetValue(rowIndex, value);
        public override object ParseFormattedValue(object formattedValue, WF.DataGridViewCellStyle cellStyle, TypeConverter formattedValueTypeConverter, TypeConverter valueTypeConverter) =>
            ValueType == typeof(object) ? formattedValue : base.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter);
    }

    /// <summary>A check box cell: as in the web grid, a click stores the tick before the click events and CellValidated
    /// (WinForms keeps it in the cell's edit until the cell is left); setting the value it already holds raises nothing.</summary>
    public class DataGridViewCheckBoxCell : WF.DataGridViewCheckBoxCell, DataGridViewCell
    {
        protected override bool SetValue(int rowIndex, object value) => Equals(GetValue(rowIndex), value) || base.SetValue(rowIndex, value);
        protected override void OnContentClick(WF.DataGridViewCellEventArgs e)
        {
            base.OnContentClick(e);
            Value = EditedFormattedValue;
            DataGridView.EndEdit();
        }
    }
    public class DataGridViewComboBoxCell : WF.DataGridViewComboBoxCell, DataGridViewCell { }

    /// <summary>A button cell that shows the text of its column when it has no value.</summary>
    public class DataGridViewButtonCell : WF.DataGridViewButtonCell, DataGridViewCell
    {
        protected override object GetValue(int rowIndex) => base.GetValue(rowIndex) ?? (OwningColumn as DataGridViewButtonColumn)?.Text;
    }

    /// <summary>An image cell whose value may also be a resource handle; a cell without an image shows nothing.</summary>
    public class DataGridViewImageCell : WF.DataGridViewImageCell, DataGridViewCell
    {
        static readonly Bitmap none = new Bitmap(1, 1);
        public override object DefaultNewRowValue => null;

        protected override object GetFormattedValue(object value, int rowIndex, ref WF.DataGridViewCellStyle cellStyle,
            TypeConverter valueTypeConverter, TypeConverter formattedValueTypeConverter, WF.DataGridViewDataErrorContexts context)
        {
            if (value is ResourceHandle handle) return handle.ToImage();
            if (value == null || value == DBNull.Value) return none;
            return base.GetFormattedValue(value, rowIndex, ref cellStyle, valueTypeConverter, formattedValueTypeConverter, context);
        }
    }

    /// <summary>A column of a grid; the typed columns below give it their cell template.</summary>
    public class DataGridViewColumn : WF.DataGridViewColumn, DataGridViewBand
    {
        public DataGridViewColumn() { }
        public DataGridViewColumn(WF.DataGridViewCell cellTemplate) : base(cellTemplate) { }
    }

    public class DataGridViewTextBoxColumn : DataGridViewColumn
    {
        public DataGridViewTextBoxColumn() : base(new DataGridViewTextBoxCell()) { SortMode = WF.DataGridViewColumnSortMode.Automatic; }
    }

    public class DataGridViewCheckBoxColumn : DataGridViewColumn
    {
        public DataGridViewCheckBoxColumn() : base(new DataGridViewCheckBoxCell()) { }
    }

    public class DataGridViewImageColumn : DataGridViewColumn
    {
        public DataGridViewImageColumn() : base(new DataGridViewImageCell()) { }
    }

    public class DataGridViewButtonColumn : DataGridViewColumn
    {
        public DataGridViewButtonColumn() : base(new DataGridViewButtonCell()) { }
        public string Text { get; set; }
    }

    /// <summary>A combo box column: what is set on it applies to its cells.</summary>
    public class DataGridViewComboBoxColumn : DataGridViewColumn
    {
        public DataGridViewComboBoxColumn() : base(new DataGridViewComboBoxCell()) { }

        void Apply(Action<WF.DataGridViewComboBoxCell> set)
        {
            set((WF.DataGridViewComboBoxCell)CellTemplate);
            if (DataGridView != null)
                foreach (WF.DataGridViewRow row in DataGridView.Rows)
                    if (row.Cells[Index] is WF.DataGridViewComboBoxCell cell) set(cell);
        }

        WF.DataGridViewComboBoxCell Template => (WF.DataGridViewComboBoxCell)CellTemplate;
        public object DataSource { get => Template.DataSource; set => Apply(c => c.DataSource = value); }
        public string DisplayMember { get => Template.DisplayMember; set => Apply(c => c.DisplayMember = value); }
        public string ValueMember { get => Template.ValueMember; set => Apply(c => c.ValueMember = value); }
        public int DropDownWidth { get => Template.DropDownWidth; set => Apply(c => c.DropDownWidth = value); }
        public int MaxDropDownItems { get => Template.MaxDropDownItems; set => Apply(c => c.MaxDropDownItems = value); }
        public bool DisplayStyleForCurrentCellOnly { get => Template.DisplayStyleForCurrentCellOnly; set => Apply(c => c.DisplayStyleForCurrentCellOnly = value); }
        public WF.DataGridViewComboBoxCell.ObjectCollection Items => Template.Items;
    }
}
