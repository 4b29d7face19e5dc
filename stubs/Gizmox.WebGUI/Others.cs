// Stands in for Visual WebGUI (Gizmox.WebGUI.Forms): the link label (with its Url), list view, numeric box and
// the components without a WinForms match: the upload dialog, the unique-id extender and Link.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using Gizmox.WebGUI.Common.Resources;
using WF = System.Windows.Forms;

namespace Gizmox.WebGUI.Forms
{
    public class LinkLabel : WF.LinkLabel, Control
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
        /// <summary>The address opened when the link is clicked.</summary>
        public string Url { get; set; }
        /// <summary>Kept as a value: Mono draws a link label's text in its place only when it is aligned top left (else
        /// partly or not at all, and the link cannot be clicked).</summary>
        public new System.Drawing.ContentAlignment TextAlign { get; set; } = System.Drawing.ContentAlignment.TopLeft;

        protected override void OnLinkClicked(WF.LinkLabelLinkClickedEventArgs e)
        {
            base.OnLinkClicked(new LinkLabelLinkClickedEventArgs(e.Link, e.Button));
            if (!string.IsNullOrEmpty(Url)) Forms.Link.Open(Url);
        }
    }

    public class ListView : WF.ListView, Control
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
        public int ColumnHeadersHeight { get; set; }
        /// <summary>The first selected item, or Nothing.</summary>
        public WF.ListViewItem SelectedItem => SelectedItems.Count > 0 ? SelectedItems[0] : null;
    }

    public class ListViewItem : WF.ListViewItem { }

    public class NumericUpDown : WF.NumericUpDown, Control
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
        public decimal CurrentValue { get => Value; set => Value = value; }

        /// <summary>Hides the up and down buttons, leaving the text part.</summary>
        public bool HideButtons
        {
            get => ((WF.Control)this).Controls.Cast<WF.Control>().Any(c => !(c is WF.TextBoxBase) && !c.Visible);
            set { foreach (WF.Control c in ((WF.Control)this).Controls) if (!(c is WF.TextBoxBase)) c.Visible = !value; }
        }
    }

    /// <summary>Chooses files to upload: after ShowDialog the chosen files are in Files and FileOk is raised.</summary>
    public class OpenFileDialog : System.ComponentModel.Component
    {
        public string Theme { get; set; }
        public string FileName { get; set; }
        public IList<HttpPostedFileHandle> Files { get; private set; } = new List<HttpPostedFileHandle>();
        public event CancelEventHandler FileOk;

        public WF.DialogResult ShowDialog()
        {
            using (var dialog = new WF.OpenFileDialog())
            {
                var result = dialog.ShowDialog();
                if (result == WF.DialogResult.OK)
                {
                    FileName = dialog.FileName;
                    Files = dialog.FileNames.Select(f => new HttpPostedFileHandle(f)).ToList();
                    FileOk?.Invoke(this, new CancelEventArgs());
                }
                return result;
            }
        }
    }

    public static class Link
    {
        /// <summary>Opens the address in the user's browser; where no browser can be started, the user is told the address.</summary>
        public static void Open(string url)
        {
            try { Process.Start(url); }
            catch (Win32Exception) { Download.Tell("Endereço", "Abra este endereço no navegador:\n" + url); }
        }
    }

    namespace Extenders
    {
        /// <summary>Gives controls the ids the web page uses for them.</summary>
        public class UniqueIdExtender : System.ComponentModel.Component
        {
            readonly Dictionary<Control, string> ids = new Dictionary<Control, string>();
            public void SetUniqueId(Control control, string id) => ids[control] = id;
        }
    }
}
