// Stands in for Visual WebGUI (Gizmox.WebGUI.Forms): the grid, its columns, rows and cells on System.Windows.Forms,
// with the web paging values and the extended column headers (rows of controls above the column headers).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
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

        public DataGridView()
        {
            RowTemplate = new DataGridViewRow();
        }

        protected override void OnCellClick(WF.DataGridViewCellEventArgs e) => base.OnCellClick(Wrap(e));
        protected override void OnCellDoubleClick(WF.DataGridViewCellEventArgs e) => base.OnCellDoubleClick(Wrap(e));
        protected override void OnCellContentClick(WF.DataGridViewCellEventArgs e) => base.OnCellContentClick(Wrap(e));
        protected override void OnCellValueChanged(WF.DataGridViewCellEventArgs e) => base.OnCellValueChanged(Wrap(e));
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

    public class DataGridViewColumn : WF.DataGridViewColumn, DataGridViewBand
    {
        public DataGridViewColumn() { }
        public DataGridViewColumn(WF.DataGridViewCell cellTemplate) : base(cellTemplate) { }
    }
    public class DataGridViewTextBoxColumn : WF.DataGridViewTextBoxColumn, DataGridViewBand { }
    public class DataGridViewCheckBoxColumn : WF.DataGridViewCheckBoxColumn, DataGridViewBand { }
    public class DataGridViewComboBoxColumn : WF.DataGridViewComboBoxColumn, DataGridViewBand { }
    public class DataGridViewButtonColumn : WF.DataGridViewButtonColumn, DataGridViewBand { }
    public class DataGridViewImageColumn : WF.DataGridViewImageColumn, DataGridViewBand { }
}
