// Stands in for Visual WebGUI (Gizmox.WebGUI.Forms): its plain controls, each the System.Windows.Forms control
// of the same name plus what Visual WebGUI adds (Control interface, border and style values kept for the stylers).
using WF = System.Windows.Forms;

namespace Gizmox.WebGUI.Forms
{
    /// <summary>
    /// Each control pairs a WinForms base class with the Control or ListControl interface. Controls
    /// creates one ControlCollection wrapper per control on its first read and returns that same
    /// wrapper afterwards. BorderStyle takes one of two forms: in most controls it is cast from the
    /// WinForms border and set through Map.Border, but in Button, GroupBox, CheckBox, RadioButton,
    /// ComboBox, DateTimePicker and TabControl it is only stored. In the first four of those,
    /// FlatStyle goes through Map.Flat in the same way. BorderColor, BorderWidth, CustomStyle,
    /// CustomTemplate and AllowDrag are plain stored values, and UnregisterClientAction does
    /// nothing.
    /// </summary>
    public class Label : WF.Label, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public new BorderStyle BorderStyle { get => (BorderStyle)base.BorderStyle; set => base.BorderStyle = Map.Border(value); }
    }

    public class Button : WF.Button, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public BorderStyle BorderStyle { get; set; }
        public new FlatStyle FlatStyle { get => (FlatStyle)base.FlatStyle; set => base.FlatStyle = Map.Flat(value); }
        /// <summary>The page's button writes its text over its whole area inside its border; WinForms keeps 4 pixels
        /// around it, wraps a short text in a narrow button and draws none in a button too low for a line.</summary>
        protected override WF.Padding DefaultPadding => new WF.Padding(-3);
    }

    public class Panel : WF.Panel, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public new BorderStyle BorderStyle { get => (BorderStyle)base.BorderStyle; set => base.BorderStyle = Map.Border(value); }
    }

    public class FlowLayoutPanel : WF.FlowLayoutPanel, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public new BorderStyle BorderStyle { get => (BorderStyle)base.BorderStyle; set => base.BorderStyle = Map.Border(value); }
    }

    public class TableLayoutPanel : WF.TableLayoutPanel, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public new BorderStyle BorderStyle { get => (BorderStyle)base.BorderStyle; set => base.BorderStyle = Map.Border(value); }
    }

    public class GroupBox : WF.GroupBox, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public BorderStyle BorderStyle { get; set; }
        public new FlatStyle FlatStyle { get => (FlatStyle)base.FlatStyle; set => base.FlatStyle = Map.Flat(value); }
    }

    public class CheckBox : WF.CheckBox, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public BorderStyle BorderStyle { get; set; }
        public new FlatStyle FlatStyle { get => (FlatStyle)base.FlatStyle; set => base.FlatStyle = Map.Flat(value); }
    }

    public class RadioButton : WF.RadioButton, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public BorderStyle BorderStyle { get; set; }
        public new FlatStyle FlatStyle { get => (FlatStyle)base.FlatStyle; set => base.FlatStyle = Map.Flat(value); }
    }

    public class ComboBox : WF.ComboBox, ListControl
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public BorderStyle BorderStyle { get; set; }
        /// <summary>No value selects nothing, and no item has an empty text (Mono's list control throws for both).</summary>
        public new object SelectedValue { get => base.SelectedValue; set { if (value == null) SelectedIndex = -1; else base.SelectedValue = value; } }
        public new string GetItemText(object item) => item == null ? "" : base.GetItemText(item);
    }

    public class ListBox : WF.ListBox, ListControl
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public new BorderStyle BorderStyle { get => (BorderStyle)base.BorderStyle; set => base.BorderStyle = Map.Border(value); }
    }

    /// <summary>A list of check boxes; as in the web host, one click ticks an item (WinForms first selects it).</summary>
    public class CheckedListBox : WF.CheckedListBox, ListControl
    {
        public CheckedListBox() { CheckOnClick = true; }
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public new BorderStyle BorderStyle { get => (BorderStyle)base.BorderStyle; set => base.BorderStyle = Map.Border(value); }
    }

    public class DateTimePicker : WF.DateTimePicker, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public BorderStyle BorderStyle { get; set; }
    }

    public class TabControl : WF.TabControl, Control, System.ComponentModel.ISupportInitialize
    {
        void System.ComponentModel.ISupportInitialize.BeginInit() { }
        void System.ComponentModel.ISupportInitialize.EndInit() { }
        System.EventHandler selectedIndexChanged;
        /// <summary>The handlers are also kept where the code looks them up by reflection (to remove them all).</summary>
        public new event System.EventHandler SelectedIndexChanged
        {
            add { base.SelectedIndexChanged += value; selectedIndexChanged += value; }
            remove { base.SelectedIndexChanged -= value; selectedIndexChanged -= value; }
        }
        System.EventHandler SelectedIndexChangedHandler => selectedIndexChanged;
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public BorderStyle BorderStyle { get; set; }
    }

    public class TabPage : WF.TabPage, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public new BorderStyle BorderStyle { get => (BorderStyle)base.BorderStyle; set => base.BorderStyle = Map.Border(value); }

        WF.TabControl hiddenFrom;
        int hiddenAt;
        /// <summary>Hiding a page takes its tab out of the tab control; showing it puts the tab back in its place.</summary>
        public new void Hide()
        {
            if (!(Parent is WF.TabControl tabs)) return;
            hiddenFrom = tabs;
            hiddenAt = tabs.TabPages.IndexOf(this);
            tabs.TabPages.Remove(this);
        }

        public new void Show()
        {
            if (hiddenFrom == null) return;
            hiddenFrom.TabPages.Insert(System.Math.Min(hiddenAt, hiddenFrom.TabPages.Count), this);
            hiddenFrom = null;
        }
    }

    public class PictureBox : WF.PictureBox, Control
    {
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public new BorderStyle BorderStyle { get => (BorderStyle)base.BorderStyle; set => base.BorderStyle = Map.Border(value); }
    }

}
