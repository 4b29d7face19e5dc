// Stands in for Visual WebGUI (Gizmox.WebGUI.Forms): its enums, with the values of the System.Windows.Forms
// enums of the same name. Values that only Visual WebGUI has come after those and are mapped (Map) to the
// nearest WinForms value before they reach a WinForms property.
using System;
using WF = System.Windows.Forms;

namespace Gizmox.WebGUI.Forms
{
    [Flags] public enum AnchorStyles { None = 0, Top = 1, Bottom = 2, Left = 4, Right = 8 }
    public enum BorderStyle { None = 0, FixedSingle = 1, Fixed3D = 2, Solid, Single, Dashed, Double, Dotted, Clear, FixedDouble, Inset }
    public enum DockStyle { None = 0, Top = 1, Bottom = 2, Left = 3, Right = 4, Fill = 5 }
    public enum DataGridViewTriState { NotSet = 0, True = 1, False = 2 }
    public enum DataGridViewContentAlignment { NotSet = 0, TopLeft = 1, TopCenter = 2, TopRight = 4, MiddleLeft = 16, MiddleCenter = 32, MiddleRight = 64, BottomLeft = 256, BottomCenter = 512, BottomRight = 1024 }
    public enum SizeType { AutoSize = 0, Absolute = 1, Percent = 2 }
    public enum FlatStyle { Flat = 0, Popup = 1, Standard = 2, System = 3, Default }
    public enum DataGridViewAutoSizeColumnMode { NotSet = 0, None = 1, ColumnHeader = 2, AllCellsExceptHeader = 4, AllCells = 6, DisplayedCellsExceptHeader = 8, DisplayedCells = 10, Fill = 16 }
    public enum DataGridViewAutoSizeColumnsMode { None = 1, ColumnHeader = 2, AllCellsExceptHeader = 4, AllCells = 6, DisplayedCellsExceptHeader = 8, DisplayedCells = 10, Fill = 16 }
    public enum HorizontalAlignment { Left = 0, Right = 1, Center = 2 }
    public enum ComboBoxStyle { Simple = 0, DropDown = 1, DropDownList = 2 }
    public enum FormBorderStyle { None = 0, FixedSingle = 1, Fixed3D = 2, FixedDialog = 3, Sizable = 4, FixedToolWindow = 5, SizableToolWindow = 6 }
    public enum DataGridViewCellBorderStyle { Custom = 0, Single = 1, Raised = 2, Sunken = 3, None = 4, SingleVertical = 5, RaisedVertical = 6, SunkenVertical = 7, SingleHorizontal = 8, RaisedHorizontal = 9, SunkenHorizontal = 10, Horizontal, CustomNoHorizontalLines }
    public enum DataGridViewSelectionMode { CellSelect = 0, FullRowSelect = 1, FullColumnSelect = 2, RowHeaderSelect = 3, ColumnHeaderSelect = 4 }
    public enum ScrollBars { None = 0, Horizontal = 1, Vertical = 2, Both = 3 }
    public enum AutoValidate { Inherit = -1, Disable = 0, EnablePreventFocusChange = 1, EnableAllowFocusChange = 2 }
    public enum ImageLayout { None = 0, Tile = 1, Center = 2, Stretch = 3, Zoom = 4 }
    public enum DataGridViewColumnSortMode { NotSortable = 0, Automatic = 1, Programmatic = 2 }
    public enum DataGridViewColumnHeadersHeightSizeMode { EnableResizing = 0, DisableResizing = 1, AutoSize = 2 }
    public enum FormStartPosition { Manual = 0, CenterScreen = 1, WindowsDefaultLocation = 2, WindowsDefaultBounds = 3, CenterParent = 4 }
    public enum DateTimePickerFormat { Long = 1, Short = 2, Time = 4, Custom = 8 }
    public enum CheckState { Unchecked = 0, Checked = 1, Indeterminate = 2 }
    public enum PictureBoxSizeMode { Normal = 0, StretchImage = 1, AutoSize = 2, CenterImage = 3, Zoom = 4 }
    public enum TableLayoutPanelGrowStyle { FixedSize = 0, AddRows = 1, AddColumns = 2 }
    public enum TableLayoutPanelCellBorderStyle { None = 0, Single = 1, Inset = 2, InsetDouble = 3, Outset = 4, OutsetDouble = 5, OutsetPartial = 6 }
    public enum ColumnHeaderStyle { None = 0, Nonclickable = 1, Clickable = 2 }

    /// <summary>How a Visual WebGUI form is shown; a desktop window is the same in every case.</summary>
    public enum FormStyle { Application, Modal, Desktop, MDI }
    /// <summary>How the height of an extended header row is set.</summary>
    public enum HeightMode { Fixed = 0, Auto = 1 }

    /// <summary>The nearest WinForms value of the Visual WebGUI-only enum values.</summary>
    static class Map
    {
        public static WF.BorderStyle Border(BorderStyle value)
        {
            switch (value)
            {
                case BorderStyle.None: case BorderStyle.Clear: return WF.BorderStyle.None;
                case BorderStyle.Fixed3D: case BorderStyle.Inset: return WF.BorderStyle.Fixed3D;
                // Every other style, Solid, Dashed, Dotted, Double and FixedDouble among them, is
                // drawn as one plain line, since WinForms' BorderStyle has only None, FixedSingle
                // and Fixed3D.
                default: return WF.BorderStyle.FixedSingle;
            }
        }

        public static WF.FlatStyle Flat(FlatStyle value) => value == FlatStyle.Default ? WF.FlatStyle.Standard : (WF.FlatStyle)value;

        /// <summary>
        /// Horizontal becomes SingleHorizontal and CustomNoHorizontalLines becomes SingleVertical,
        /// so lines are still drawn; any other value is cast by number, which holds because values
        /// 0 to 10 match WinForms' own.
        /// </summary>
        public static WF.DataGridViewCellBorderStyle CellBorder(DataGridViewCellBorderStyle value) =>
            value == DataGridViewCellBorderStyle.Horizontal ? WF.DataGridViewCellBorderStyle.SingleHorizontal
            : value == DataGridViewCellBorderStyle.CustomNoHorizontalLines ? WF.DataGridViewCellBorderStyle.SingleVertical
            : (WF.DataGridViewCellBorderStyle)value;
    }
}
