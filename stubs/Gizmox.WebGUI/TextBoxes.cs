// Stands in for Visual WebGUI (Gizmox.WebGUI.Forms): the text boxes, with the EnterKeyDown event raised on Enter,
// the validator value and the watermark text box.
using System;
using System.Drawing;
using System.Text.RegularExpressions;
using WF = System.Windows.Forms;

namespace Gizmox.WebGUI.Forms
{
    public class TextBox : WF.TextBox, Control
    {
        public TextBox() { SetStyle(WF.ControlStyles.SupportsTransparentBackColor, true); }
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        /// <summary>
        /// BorderColor, BorderWidth, CustomStyle and CustomTemplate are only stored by this stub
        /// and change nothing on screen, whereas Visual WebGUI uses them to style the rendered
        /// control.
        /// </summary>
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public new BorderStyle BorderStyle { get => (BorderStyle)base.BorderStyle; set => base.BorderStyle = Map.Border(value); }
        /// <summary>The rule typed text must keep matching: a key that would break it is refused, as the page did.</summary>
        public Regex Validator { get; set; }

        protected override void OnKeyPress(WF.KeyPressEventArgs e)
        {
            if (Validator != null && !char.IsControl(e.KeyChar)
                && !Validator.IsMatch(Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar.ToString())))
                e.Handled = true;
            base.OnKeyPress(e);
        }

        public event KeyEventHandler EnterKeyDown;

        protected override void OnKeyDown(WF.KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == WF.Keys.Enter) EnterKeyDown?.Invoke(this, new KeyEventArgs(e.KeyData));
        }
    }

    public class MaskedTextBox : WF.MaskedTextBox, Control
    {
        public MaskedTextBox() { SetStyle(WF.ControlStyles.SupportsTransparentBackColor, true); }
        Control.ControlCollection controls;
        public new Control.ControlCollection Controls => controls ?? (controls = new Control.ControlCollection(this));
        public BorderColor BorderColor { get; set; }
        public BorderWidth BorderWidth { get; set; }
        public string CustomStyle { get; set; }
        public string CustomTemplate { get; set; }
        public bool AllowDrag { get; set; }
        public void UnregisterClientAction() { }
        public new BorderStyle BorderStyle { get => (BorderStyle)base.BorderStyle; set => base.BorderStyle = Map.Border(value); }

        public event KeyEventHandler EnterKeyDown;

        protected override void OnKeyDown(WF.KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == WF.Keys.Enter) EnterKeyDown?.Invoke(this, new KeyEventArgs(e.KeyData));
        }
    }

    /// <summary>A text box that shows a grey message while it is empty and not focused.</summary>
    public class WatermarkTextBox : TextBox
    {
        readonly WF.Label watermark = new WF.Label { ForeColor = Color.Gray, BackColor = Color.Transparent, AutoSize = false, Dock = WF.DockStyle.Fill };

        public WatermarkTextBox()
        {
            watermark.Click += (s, e) => Focus();
            ((WF.Control)this).Controls.Add(watermark);
        }

        public string Message { get => watermark.Text; set => watermark.Text = value; }

        void ShowWatermark() => watermark.Visible = Text.Length == 0 && !Focused;
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); ShowWatermark(); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); ShowWatermark(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); ShowWatermark(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); watermark.Font = Font; }
    }
}
