// Stands in for Visual WebGUI (Gizmox.WebGUI.Forms): the extended column headers of the grid, rows of controls
// drawn above the column headers, each control spanning ColSpan columns from ColIndex.
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using WF = System.Windows.Forms;

namespace Gizmox.WebGUI.Forms
{
    public class ExtendedHeaderUserControl : UserControl
    {
        public int ColIndex { get; set; }
        public int ColSpan { get; set; } = 1;
    }

    public class ExtendedHeaderRowData
    {
        public ExtendedHeaderRowData(HeightMode heightMode, int height) { HeightMode = heightMode; Height = height; }
        public HeightMode HeightMode { get; set; }
        public int Height { get; set; }
    }

    public class ExtendedColumnHeaders
    {
        readonly DataGridView grid;
        int titles;
        /// <summary>The height added above the column titles (0 until the headers are placed).</summary>
        internal int Added { get; private set; }

        internal ExtendedColumnHeaders(DataGridView grid) { this.grid = grid; HeaderControls = new HeaderControlCollection(grid); }

        public bool ShowExtendedColumnHeader { get; set; }
        public List<ExtendedHeaderRowData> Rows { get; } = new List<ExtendedHeaderRowData>();
        public HeaderControlCollection HeaderControls { get; }

        public class HeaderControlCollection : Collection<ExtendedHeaderUserControl>
        {
            readonly DataGridView grid;
            internal HeaderControlCollection(DataGridView grid) { this.grid = grid; }
            protected override void InsertItem(int index, ExtendedHeaderUserControl item) { base.InsertItem(index, item); grid.PerformLayout(); }
        }

        /// <summary>Makes room above the column headers and places the header controls over their columns.</summary>
        internal void Layout()
        {
            int height = ShowExtendedColumnHeader ? Rows.Sum(r => r.Height) : 0;
            if (height == 0 || HeaderControls.Count == 0) return;
            var inner = ((WF.Control)grid).Controls;
            // The header keeps the height of the titles (as the code last set it) plus the extended rows.
            if (grid.ColumnHeadersHeight != titles + Added || Added != height)
            {
                if (grid.ColumnHeadersHeight != titles + Added) titles = grid.ColumnHeadersHeight;
                Added = height;
                grid.ColumnHeadersHeightSizeMode = WF.DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
                grid.ColumnHeadersHeight = titles + height;
            }
            var left = new Dictionary<int, int>();
            int x = (grid.RowHeadersVisible ? grid.RowHeadersWidth : 0) - grid.HorizontalScrollingOffset;
            foreach (var column in grid.Columns.Cast<WF.DataGridViewColumn>().Where(c => c.Visible).OrderBy(c => c.DisplayIndex))
            {
                left[column.Index] = x;
                x += column.Width;
            }
            int rowHeight = Rows.Count > 0 ? Rows[0].Height : height;
            foreach (var header in HeaderControls)
            {
                if (!inner.Contains(header)) inner.Add(header);
                var spanned = Enumerable.Range(header.ColIndex, header.ColSpan).Where(left.ContainsKey).ToList();
                // Read back, Visible is also false while the grid is hidden (a tab not shown yet): that one must be placed too.
                header.Visible = spanned.Count > 0;
                if (spanned.Count == 0) continue;
                int from = left[spanned[0]], to = left[spanned.Last()] + grid.Columns[spanned.Last()].Width;
                header.SetBounds(from + 1, 1, to - from, rowHeight);
            }
        }
    }
}
