// Stands in for the Janus status bar (Janus.Windows.UI.StatusBar): panels by key showing text, an icon or a
// progress value, on a WinForms StatusStrip. Written from this program's designers and code.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.UI.StatusBar
{
    public class UIStatusBarPanel
    {
        internal readonly ToolStripStatusLabel label = new ToolStripStatusLabel { TextAlign = ContentAlignment.MiddleLeft, BorderSides = ToolStripStatusLabelBorderSides.All };
        readonly ToolStripProgressBar bar = new ToolStripProgressBar { Visible = false };
        internal UIStatusBar owner;
        StatusBarPanelType panelType = StatusBarPanelType.Text;
        Icon icon;
        public UIStatusBarPanel() { FormatStyle = new UIFormatStyle(); }
        public UIStatusBarPanel(string key) : this() { Key = key; }
        public string Key { get; set; }
        public string Text { get { return label.Text; } set { label.Text = value; } }
        public string ToolTipText { get { return label.ToolTipText; } set { label.ToolTipText = value; } }
        public int Width { get { return label.Width; } set { label.AutoSize = false; label.Width = value; bar.Width = value; } }
        public bool AutoSize { get { return label.Spring; } set { label.Spring = value; } }
        public Icon Icon { get { return icon; } set { icon = value; try { label.Image = value?.ToBitmap(); } catch (ArgumentException) { } } }
        public Image Image { get { return label.Image; } set { label.Image = value; } }
        public Color BorderColor { get; set; }
        /// <summary>
        /// In this stub the toggle key and the hosted control are only stored. The panel shows
        /// neither a key's on/off state nor the control, as Janus status bar panels of those kinds
        /// do; only the label text, the icon and the progress bar are shown.
        /// </summary>
        public ToggleKeyValue ToggleKeyValue { get; set; }
        public Control Control { get; set; }
        public HorizontalAlignment Alignment
        {
            get { return label.TextAlign == ContentAlignment.MiddleRight ? HorizontalAlignment.Right : label.TextAlign == ContentAlignment.MiddleCenter ? HorizontalAlignment.Center : HorizontalAlignment.Left; }
            set { label.TextAlign = value == HorizontalAlignment.Right ? ContentAlignment.MiddleRight : value == HorizontalAlignment.Center ? ContentAlignment.MiddleCenter : ContentAlignment.MiddleLeft; }
        }
        public UIFormatStyle FormatStyle { get; private set; }
        public bool Visible { get { return label.Visible; } set { label.Visible = value; } }
        public StatusBarPanelType PanelType { get { return panelType; } set { panelType = value; } }
        /// <summary>Shows a progress bar in the panel with this value (0-100); a negative value hides it.</summary>
        public int ProgressBarValue
        {
            get { return bar.Value; }
            set
            {
                bar.Value = Math.Max(bar.Minimum, Math.Min(bar.Maximum, value));
                bool show = value > 0;
                if (bar.Visible != show) { bar.Visible = show; owner?.Rebuild(); }
            }
        }
        internal ToolStripItem[] Items { get { label.ForeColor = FormatStyle.ForeColor.IsEmpty ? SystemColors.ControlText : FormatStyle.ForeColor; return bar.Visible ? new ToolStripItem[] { label, bar } : new ToolStripItem[] { label }; } }
    }

    public class UIStatusBarPanelCollection : IEnumerable
    {
        readonly ArrayList items = new ArrayList();
        readonly UIStatusBar owner;
        internal UIStatusBarPanelCollection(UIStatusBar owner) { this.owner = owner; }
        public int Count { get { return items.Count; } }
        public UIStatusBarPanel this[int index] { get { return (UIStatusBarPanel)items[index]; } }
        public UIStatusBarPanel this[string key] { get { foreach (UIStatusBarPanel p in items) if (string.Equals(p.Key, key, StringComparison.OrdinalIgnoreCase)) return p; return null; } }
        public UIStatusBarPanel Add(UIStatusBarPanel p) { p.owner = owner; items.Add(p); owner.Rebuild(); return p; }
        public UIStatusBarPanel Add(string key) { return Add(new UIStatusBarPanel(key)); }
        public void AddRange(UIStatusBarPanel[] ps) { foreach (var p in ps) { p.owner = owner; items.Add(p); } owner.Rebuild(); }
        public void Remove(UIStatusBarPanel p) { items.Remove(p); owner.Rebuild(); }
        public void Clear() { items.Clear(); owner.Rebuild(); }
        public bool Contains(string key) { return this[key] != null; }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    public class UIStatusBar : StatusStrip, ISupportInitialize
    {
        public UIStatusBar() { Panels = new UIStatusBarPanelCollection(this); }
        public UIStatusBarPanelCollection Panels { get; private set; }
        public Color PanelsBorderColor { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public bool UseThemes { get; set; }
        internal void Rebuild()
        {
            SuspendLayout();
            Items.Clear();
            foreach (UIStatusBarPanel p in Panels) Items.AddRange(p.Items);
            ResumeLayout();
        }
        public void BeginInit() { }
        public void EndInit() { Rebuild(); }
    }
}
