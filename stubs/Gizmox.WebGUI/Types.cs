// Stands in for Visual WebGUI (Gizmox.WebGUI.Forms): its value types, components and event arguments that
// are not controls, each on the System.Windows.Forms type of the same name where there is one.
using System;
using System.ComponentModel;
using System.Drawing;
using WF = System.Windows.Forms;

namespace Gizmox.WebGUI.Forms
{
    /// <summary>The border colour of a control on the web page; a plain colour converts to it.</summary>
    public class BorderColor
    {
        public BorderColor(Color color) { Color = color; }
        public Color Color { get; }
        public static implicit operator BorderColor(Color color) => new BorderColor(color);
    }

    /// <summary>The border width of a control on the web page; a plain number converts to it.</summary>
    public class BorderWidth
    {
        public BorderWidth(int all) : this(all, all, all, all) { }
        public BorderWidth(int left, int top, int right, int bottom) { Left = left; Top = top; Right = right; Bottom = bottom; }
        public int Left { get; }
        public int Top { get; }
        public int Right { get; }
        public int Bottom { get; }
        public static implicit operator BorderWidth(int all) => new BorderWidth(all);
    }

    /// <summary>Padding, converting to and from the WinForms one.</summary>
    public struct Padding
    {
        readonly WF.Padding value;
        public Padding(int all) { value = new WF.Padding(all); }
        public Padding(int left, int top, int right, int bottom) { value = new WF.Padding(left, top, right, bottom); }
        public static implicit operator WF.Padding(Padding p) => p.value;
        public static implicit operator Padding(WF.Padding p) => new Padding(p.Left, p.Top, p.Right, p.Bottom);
    }

    public class RowStyle : WF.RowStyle
    {
        public RowStyle(SizeType sizeType, float height) : base((WF.SizeType)sizeType, height) { }
    }

    public class ColumnStyle : WF.ColumnStyle
    {
        public ColumnStyle(SizeType sizeType, float width) : base((WF.SizeType)sizeType, width) { }
    }

    public static class Cursors
    {
        public static WF.Cursor Hand => WF.Cursors.Hand;
        public static WF.Cursor Arrow => WF.Cursors.Arrow;
        public static WF.Cursor Default => WF.Cursors.Default;
        public static WF.Cursor WaitCursor => WF.Cursors.WaitCursor;
    }

    public class ToolTip : WF.ToolTip
    {
        public ToolTip() { }
        public ToolTip(IContainer container) : base(container) { }
    }

    public class Timer : WF.Timer { }

    public class DataGridViewCellStyle : WF.DataGridViewCellStyle { }

    public class KeyEventArgs : WF.KeyEventArgs
    {
        public KeyEventArgs(WF.Keys keyData) : base(keyData) { }
    }
    public delegate void KeyEventHandler(object sender, KeyEventArgs e);

    public delegate void DataGridViewCellEventHandler(object sender, DataGridViewCellEventArgs e);

    public class DataGridViewCellEventArgs : WF.DataGridViewCellEventArgs
    {
        public DataGridViewCellEventArgs(int columnIndex, int rowIndex) : base(columnIndex, rowIndex) { }
    }

    public class DataGridViewCellCancelEventArgs : WF.DataGridViewCellCancelEventArgs
    {
        public DataGridViewCellCancelEventArgs(int columnIndex, int rowIndex) : base(columnIndex, rowIndex) { }
    }

    public class FormClosingEventArgs : WF.FormClosingEventArgs
    {
        public FormClosingEventArgs(WF.CloseReason closeReason, bool cancel) : base(closeReason, cancel) { }
    }

    public class LinkLabelLinkClickedEventArgs : WF.LinkLabelLinkClickedEventArgs
    {
        public LinkLabelLinkClickedEventArgs(WF.LinkLabel.Link link, WF.MouseButtons button) : base(link, button) { }
    }
}
