// Stands in for Visual WebGUI (Gizmox.WebGUI.Forms): Form, UserControl and the logon form, on System.Windows.Forms.
using System;
using WF = System.Windows.Forms;

namespace Gizmox.WebGUI.Forms
{
    public class Form : WF.Form, ContainerControl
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
        public FormStyle FormStyle { get; set; }

        /// <summary>The user's session (the one of the program).</summary>
        public Host.SessionHandle Session => Host.Session;
        /// <summary>The request: its arguments are the program's command-line name=value pairs.</summary>
        public Host.ContextHandle Context => Host.Context;

        /// <summary>The size of the form's content: the page drew any frame around it.</summary>
        public new System.Drawing.Size Size { get => ClientSize; set => ClientSize = value; }

        /// <summary>The page drew a popup's frame around its content: framing a borderless form keeps the size of its content.</summary>
        public new WF.FormBorderStyle FormBorderStyle
        {
            get => base.FormBorderStyle;
            set
            {
                var size = ClientSize;
                bool framed = base.FormBorderStyle == WF.FormBorderStyle.None && value != WF.FormBorderStyle.None;
                base.FormBorderStyle = value;
                if (framed) ClientSize = size;
            }
        }

        /// <summary>A "PopUpMove" popup, drawn by the page with a title bar to move it, gets a tool window frame.</summary>
        protected override void OnLoad(EventArgs e)
        {
            if (CustomTemplate == "PopUpMove" && FormBorderStyle == WF.FormBorderStyle.None) Frame(WF.FormBorderStyle.FixedToolWindow);
            base.OnLoad(e);
        }

        /// <summary>Gives the form a window frame around its content (in the browser the page framed it).</summary>
        internal void Frame(WF.FormBorderStyle style)
        {
            var size = ClientSize;
            FormBorderStyle = style;
            ClientSize = size;
        }

        /// <summary>
        /// As in Visual WebGUI, ShowDialog returns at once and the code goes on through the dialog's events; the
        /// dialog stays in front and the program's other windows take no input until it closes. A window still
        /// loading is disabled once shown: WinForms gives a window being created the state it has when its load
        /// ends, and enabling the program's main window again does not reach its window.
        /// </summary>
        public new WF.DialogResult ShowDialog()
        {
            var others = new System.Collections.Generic.List<WF.Form>();
            foreach (WF.Form f in WF.Application.OpenForms)
                if (f != this && f.Enabled) others.Add(f);
            foreach (var f in others)
                if (f is Form loading && !loading.shown) loading.Shown += (s, e) => { if (dialogOpen) loading.Enabled = false; };
                else f.Enabled = false;
            FormClosed += (s, e) => { dialogOpen = false; foreach (var f in others) if (!f.IsDisposed) f.Enabled = true; };
            dialogOpen = true;
            TopMost = true;
            Show();
            return WF.DialogResult.None;
        }

        bool dialogOpen, shown;

        protected override void OnShown(EventArgs e)
        {
            shown = true;
            base.OnShown(e);
        }

        /// <summary>An open dialog outlives the Using block around its ShowDialog, as in Visual WebGUI: closing it disposes it.</summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && dialogOpen) return;
            base.Dispose(disposing);
        }

        /// <summary>The page let the user take a dialog away: one shown without a close box is closed with Esc.</summary>
        protected override bool ProcessDialogKey(WF.Keys keyData)
        {
            if (keyData == WF.Keys.Escape && dialogOpen && FormBorderStyle == WF.FormBorderStyle.None) { Close(); return true; }
            return base.ProcessDialogKey(keyData);
        }

        protected override void OnFormClosing(WF.FormClosingEventArgs e)
        {
            var args = new FormClosingEventArgs(e.CloseReason, e.Cancel);
            base.OnFormClosing(args);
            e.Cancel = args.Cancel;
        }
    }

    public class UserControl : WF.UserControl, ContainerControl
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
        /// <summary>Content larger than the user control scrolls, as on the page; WinForms cuts it off.</summary>
        public UserControl() { AutoScroll = true; }
    }

    namespace Authentication
    {
        /// <summary>The form shown until the session is logged on (see Host).</summary>
        public class LogonForm : Form { }
    }

    namespace Themes
    {
        /// <summary>The default look; an application theme derives from it.</summary>
        public class Default { }
    }
}
