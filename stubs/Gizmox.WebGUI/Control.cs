// Stands in for Visual WebGUI (Gizmox.WebGUI.Forms): the Control and Component types, made interfaces so
// that every Gizmox control (each a System.Windows.Forms control) can be handled as one.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using WF = System.Windows.Forms;

namespace Gizmox.WebGUI.Forms
{
    /// <summary>What every Gizmox component offers: the drag switch of the web page.</summary>
    public interface Component
    {
        bool AllowDrag { get; set; }
    }

    /// <summary>The members the code uses on expressions typed Control; implemented by every Gizmox control.</summary>
    public interface Control : Component, IDisposable
    {
        ControlCollection Controls { get; }
        string Name { get; set; }
        int TabIndex { get; set; }
        Size Size { get; set; }
        Point Location { get; set; }
        Color ForeColor { get; set; }
        Color BackColor { get; set; }
        Font Font { get; set; }
        WF.Cursor Cursor { get; set; }
        WF.AnchorStyles Anchor { get; set; }
        WF.DockStyle Dock { get; set; }
        bool Enabled { get; set; }
        bool Visible { get; set; }
        bool HasChildren { get; }
        BorderColor BorderColor { get; set; }
        BorderStyle BorderStyle { get; set; }
        void SuspendLayout();
        void ResumeLayout();
        void ResumeLayout(bool performLayout);
        void BringToFront();
        void SendToBack();
        void Update();
        void UnregisterClientAction();
        event EventHandler Click;

        /// <summary>The child controls: those of the WinForms collection that are Gizmox controls.</summary>
        public class ControlCollection : IEnumerable<Control>
        {
            readonly WF.Control owner;
            readonly WF.Control.ControlCollection inner;

            public ControlCollection(WF.Control owner) { this.owner = owner; inner = owner.Controls; }

            // A grid's extended headers are drawn in it but are not among its children.
            IEnumerable<Control> Items => inner.OfType<Control>().Where(c => !(c is ExtendedHeaderUserControl));
            public int Count => Items.Count();
            public Control this[int index] => Items.ElementAt(index);
            public Control this[string key] => inner[key] as Control;
            readonly List<WF.Control> added = new List<WF.Control>();

            public void Add(Control value)
            {
                Unspaced((WF.Control)value);
                inner.Add((WF.Control)value);
                added.Add((WF.Control)value);
                ((WF.Control)value).DockChanged += Redock;
                DockInAddedOrder();
            }
            /// <summary>Adds to a table layout cell; the table is laid out later, once the designer code has set it up.</summary>
            public void Add(Control value, int column, int row)
            {
                owner.SuspendLayout();
                Unspaced((WF.Control)value);
                ((WF.TableLayoutControlCollection)inner).Add((WF.Control)value, column, row);
                owner.ResumeLayout(false);
            }
            public void AddRange(Control[] controls)
            {
                inner.AddRange(controls.Cast<WF.Control>().ToArray());
                added.AddRange(controls.Cast<WF.Control>());
                foreach (WF.Control c in controls) c.DockChanged += Redock;
                DockInAddedOrder();
            }

            // A child docked after it was added (the designer sets its Dock further down) takes its place then.
            void Redock(object sender, EventArgs e) => DockInAddedOrder();

            // Visual WebGUI puts no margin around the children of a flow or table layout (its designers sized them to
            // fill their cells); WinForms' default of 3 pixels a side is taken off, a margin set by the code stays.
            void Unspaced(WF.Control c)
            {
                if ((owner is WF.FlowLayoutPanel || owner is WF.TableLayoutPanel) && c.Margin == new WF.Padding(3)) c.Margin = WF.Padding.Empty;
            }

            // Visual WebGUI docks the children at the top and bottom first, then those at the sides, each from the
            // last added to the first (as WinForms does), those that fill last; WinForms docks them all from the last
            // child to the first, whatever their side (the designers' positions show the page's order). The docked
            // children swap places among themselves to match (docked children do not overlap, so the stacking of the
            // others is kept). Tabs and flow or table layouts keep their order.
            void DockInAddedOrder()
            {
                if (owner is WF.TabControl || owner is WF.FlowLayoutPanel || owner is WF.TableLayoutPanel) return;
                added.RemoveAll(c => c.Parent != owner);
                var docked = added.Where(c => c.Dock == WF.DockStyle.Top || c.Dock == WF.DockStyle.Bottom).Reverse()
                    .Concat(added.Where(c => c.Dock == WF.DockStyle.Left || c.Dock == WF.DockStyle.Right).Reverse())
                    .Concat(added.Where(c => c.Dock == WF.DockStyle.Fill)).ToList();
                var order = inner.Cast<WF.Control>().ToList();
                var slots = docked.Select(c => order.IndexOf(c)).OrderByDescending(i => i).ToList();
                for (int i = 0; i < docked.Count; i++) order[slots[i]] = docked[i];
                // The page shows the children placed by position above the docked ones (buttons over a grid's header).
                order = order.Where(c => c.Dock == WF.DockStyle.None).Concat(order.Where(c => c.Dock != WF.DockStyle.None)).ToList();
                for (int i = 0; i < order.Count; i++)
                    if (inner.GetChildIndex(order[i]) != i) inner.SetChildIndex(order[i], i);
            }
            public void Remove(Control value) => inner.Remove((WF.Control)value);
            public void RemoveAt(int index) => inner.Remove((WF.Control)this[index]);
            /// <summary>Removes the Gizmox children; a control's own parts (a grid's scroll bars) stay.</summary>
            public void Clear()
            {
                foreach (var c in Items.ToList()) inner.Remove((WF.Control)c);
            }
            public bool Contains(Control value) => inner.Contains((WF.Control)value);
            public int IndexOf(Control value) => Items.ToList().IndexOf(value);
            public void SetChildIndex(Control child, int newIndex) => inner.SetChildIndex((WF.Control)child, newIndex);
            public IEnumerator<Control> GetEnumerator() => Items.ToList().GetEnumerator();
            IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        }
    }

    /// <summary>A control that contains others (forms and user controls).</summary>
    public interface ContainerControl : Control { }

    /// <summary>The list controls (ComboBox, ListBox, CheckedListBox).</summary>
    public interface ListControl : Control
    {
        event EventHandler SelectedValueChanged;
    }
}
