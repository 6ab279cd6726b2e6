// Stands in for the Janus button bar (Janus.Windows.ButtonBar) and explorer bar (Janus.Windows.ExplorerBar):
// groups of items shown as buttons/links under group headers, raising ItemClick/GroupClick with the item or group.
// Written from this program's designers and code; appearance values are kept.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.UI;

namespace Janus.Windows.ButtonBar
{
    public class ItemEventArgs : EventArgs { public ItemEventArgs(ButtonBarItem item) { Item = item; } public ButtonBarItem Item { get; private set; } }
    public class GroupEventArgs : EventArgs { public GroupEventArgs(ButtonBarGroup group) { Group = group; } public ButtonBarGroup Group { get; private set; } }
    public delegate void ItemEventHandler(object sender, ItemEventArgs e);
    public delegate void GroupEventHandler(object sender, GroupEventArgs e);

    public class ButtonBarItem
    {
        public ButtonBarItem() { }
        public ButtonBarItem(string key) { Key = key; }
        public string Key { get; set; }
        public string Text { get; set; }
        public object Tag { get; set; }
        public int SmallImageIndex { get; set; } = -1;
        public int ImageIndex { get; set; } = -1;
        public Image Image { get; set; }
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public UIStateStyles StateStyles { get; } = new UIStateStyles();
        public ButtonBarGroup Group { get; internal set; }
        internal Rectangle bounds;
        /// <summary>Clicks the item from code: it becomes the bar's selected item and ItemClick is raised.</summary>
        public void InvokeOnClick() { Group?.owner?.PerformItemClick(this); }
    }
    public class ButtonBarItemCollection : CollectionBase
    {
        readonly ButtonBarGroup owner;
        internal ButtonBarItemCollection(ButtonBarGroup owner) { this.owner = owner; }
        public ButtonBarItem this[int i] { get { return (ButtonBarItem)List[i]; } }
        public ButtonBarItem this[string key] { get { foreach (ButtonBarItem it in List) if (string.Equals(it.Key, key, StringComparison.OrdinalIgnoreCase)) return it; return null; } }
        public ButtonBarItem Add(ButtonBarItem it) { it.Group = owner; List.Add(it); owner.Changed(); return it; }
        public ButtonBarItem Add(string key, string text) { return Add(new ButtonBarItem(key) { Text = text }); }
        public void AddRange(ButtonBarItem[] its) { foreach (var i in its) Add(i); }
        public void Remove(ButtonBarItem it) { List.Remove(it); owner.Changed(); }
    }
    public class ButtonBarGroup
    {
        internal ButtonBar owner;
        public ButtonBarGroup() { Items = new ButtonBarItemCollection(this); }
        public ButtonBarGroup(string text) : this() { Key = text; Text = text; }
        public string Key { get; set; }
        public string Text { get; set; }
        public object Tag { get; set; }
        public bool Visible { get; set; } = true;
        public bool Expanded { get; set; } = true;
        public ButtonBarView View { get; set; }
        public Alignment TextAlignment { get; set; }
        public UIStateStyles StateStyles { get; } = new UIStateStyles();
        public ButtonBarItemCollection Items { get; private set; }
        internal void Changed() { owner?.Invalidate(); }
        internal Rectangle header;
    }
    public class ButtonBarGroupCollection : CollectionBase
    {
        readonly ButtonBar owner;
        internal ButtonBarGroupCollection(ButtonBar owner) { this.owner = owner; }
        public ButtonBarGroup this[int i] { get { return (ButtonBarGroup)List[i]; } }
        public ButtonBarGroup this[string key] { get { foreach (ButtonBarGroup g in List) if (string.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase)) return g; return null; } }
        public ButtonBarGroup Add(ButtonBarGroup g) { g.owner = owner; List.Add(g); owner.Invalidate(); return g; }
        public ButtonBarGroup Add(string key, string text) { return Add(new ButtonBarGroup(key) { Text = text }); }
        public void AddRange(ButtonBarGroup[] gs) { foreach (var g in gs) Add(g); }
        public void Remove(ButtonBarGroup g) { List.Remove(g); owner.Invalidate(); }
        protected override void OnClearComplete() { owner.Invalidate(); }
    }

    /// <summary>Shows the selected group's items as a list of buttons under the group headers.</summary>
    public class ButtonBar : Control, ISupportInitialize
    {
        ButtonBarGroup selectedGroup;
        public ButtonBar() { Groups = new ButtonBarGroupCollection(this); DoubleBuffered = true; BackColor = SystemColors.Window; }
        public ButtonBarGroupCollection Groups { get; private set; }
        public ImageList SmallImageList { get; set; }
        public ImageList LargeImageList { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public ButtonBarItem SelectedItem { get; set; }
        public ButtonBarGroup SelectedGroup { get { return selectedGroup ?? (Groups.Count > 0 ? Groups[0] : null); } set { selectedGroup = value; Invalidate(); } }
        public ButtonBarStyle ButtonBarStyle { get; private set; }
        public void SetButtonBarStyle(ButtonBarStyle style) { ButtonBarStyle = style; }
        public event ItemEventHandler ItemClick;
        public event GroupEventHandler GroupClick;

        public ButtonBarItem GetItemFromPoint(Point p) { return GetItemFromPoint(p.X, p.Y); }
        public ButtonBarItem GetItemFromPoint(int x, int y)
        {
            var g = SelectedGroup;
            if (g == null) return null;
            foreach (ButtonBarItem i in g.Items) if (i.Visible && i.bounds.Contains(x, y)) return i;
            return null;
        }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int y = 0; int h = Font.Height + 8;
            foreach (ButtonBarGroup g in Groups)
            {
                if (!g.Visible) continue;
                g.header = new Rectangle(0, y, Width, h);
                e.Graphics.FillRectangle(SystemBrushes.Control, g.header);
                TextRenderer.DrawText(e.Graphics, g.Text, new Font(Font, FontStyle.Bold), g.header, SystemColors.ControlText, System.Windows.Forms.TextFormatFlags.VerticalCenter | System.Windows.Forms.TextFormatFlags.Left);
                y += h;
                if (g != SelectedGroup) continue;
                foreach (ButtonBarItem i in g.Items)
                {
                    if (!i.Visible) continue;
                    i.bounds = new Rectangle(0, y, Width, h + 4);
                    var img = i.Image ?? (SmallImageList != null && i.SmallImageIndex >= 0 && i.SmallImageIndex < SmallImageList.Images.Count ? SmallImageList.Images[i.SmallImageIndex] : null);
                    int tx = 4;
                    if (img != null) { e.Graphics.DrawImage(img, 4, y + 2, 16, 16); tx = 24; }
                    var fg = i.StateStyles.FormatStyle.ForeColor.IsEmpty ? ForeColor : i.StateStyles.FormatStyle.ForeColor;
                    if (i == SelectedItem) e.Graphics.FillRectangle(SystemBrushes.Highlight, i.bounds);
                    TextRenderer.DrawText(e.Graphics, i.Text, i.StateStyles.FormatStyle.ResolveFont(Font), new Rectangle(tx, y, Width - tx, h + 4), i == SelectedItem ? SystemColors.HighlightText : fg, System.Windows.Forms.TextFormatFlags.VerticalCenter | System.Windows.Forms.TextFormatFlags.Left);
                    y += h + 4;
                }
            }
        }
        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            foreach (ButtonBarGroup g in Groups)
                if (g.Visible && g.header.Contains(e.Location)) { SelectedGroup = g; GroupClick?.Invoke(this, new GroupEventArgs(g)); return; }
            var it = GetItemFromPoint(e.X, e.Y);
            if (it != null && it.Enabled) { SelectedItem = it; Invalidate(); ItemClick?.Invoke(this, new ItemEventArgs(it)); }
        }
        internal void PerformItemClick(ButtonBarItem it)
        {
            if (!it.Enabled) return;
            SelectedItem = it; Invalidate(); ItemClick?.Invoke(this, new ItemEventArgs(it));
        }
        public void BeginInit() { }
        public void EndInit() { Invalidate(); }
    }
}

namespace Janus.Windows.ExplorerBar
{
    public class ItemEventArgs : EventArgs { public ItemEventArgs(ExplorerBarItem item) { Item = item; } public ExplorerBarItem Item { get; private set; } }
    public delegate void ItemEventHandler(object sender, ItemEventArgs e);

    public class ExplorerBarItem
    {
        public ExplorerBarItem() { }
        public ExplorerBarItem(string key) { Key = key; }
        public ExplorerBarItem(string key, string text) { Key = key; Text = text; }
        public string Key { get; set; }
        public string Text { get; set; }
        public object Tag { get; set; }
        /// <summary>
        /// Image and ImageIndex of an item are kept but never drawn in this stub, where each item
        /// is a text-only link, unlike the library's explorer bar, which shows the image beside the
        /// item's text.
        /// </summary>
        public Image Image { get; set; }
        public int ImageIndex { get; set; } = -1;
        public bool Visible { get; set; } = true;
        public UIStateStyles StateStyles { get; } = new UIStateStyles();
        public ExplorerBarGroup Group { get; internal set; }
        internal LinkLabel link;
    }
    public class ExplorerBarItemCollection : CollectionBase
    {
        readonly ExplorerBarGroup owner;
        internal ExplorerBarItemCollection(ExplorerBarGroup owner) { this.owner = owner; }
        public ExplorerBarItem this[int i] { get { return (ExplorerBarItem)List[i]; } }
        public ExplorerBarItem this[string key] { get { foreach (ExplorerBarItem it in List) if (string.Equals(it.Key, key, StringComparison.OrdinalIgnoreCase)) return it; return null; } }
        public ExplorerBarItem Add(ExplorerBarItem it) { it.Group = owner; List.Add(it); owner.Changed(); return it; }
        public ExplorerBarItem Add(string key, string text) { return Add(new ExplorerBarItem(key, text)); }
        public void AddRange(ExplorerBarItem[] its) { foreach (var i in its) Add(i); }
        public void Remove(ExplorerBarItem it) { List.Remove(it); owner.Changed(); }
        protected override void OnClearComplete() { owner.Changed(); }
    }
    /// <summary>Holds the controls shown inside a group.</summary>
    public class ExplorerBarContainerControl : Panel
    {
        public ExplorerBarContainerControl() { }
        /// <summary>The group whose container this is.</summary>
        public ExplorerBarGroup Group { get; internal set; }
    }

    public class ExplorerBarGroup
    {
        internal ExplorerBar owner;
        ExplorerBarContainerControl container;
        bool expanded = true, visible = true;
        public ExplorerBarGroup() { Items = new ExplorerBarItemCollection(this); }
        public ExplorerBarGroup(string key) : this() { Key = key; }
        public ExplorerBarGroup(string key, string text) : this(key) { Text = text; }
        public string Key { get; set; }
        public string Text { get { return text; } set { text = value; Changed(); } }
        string text;
        public object Tag { get; set; }
        public bool Expanded { get { return expanded; } set { expanded = value; Changed(); } }
        public bool Expandable { get; set; } = true;
        public bool Visible { get { return visible; } set { visible = value; Changed(); } }
        /// <summary>
        /// SpecialGroup and ShowGroupBorder are only stored in this stub, so every caption is drawn
        /// the same way and no border is drawn, unlike the library's explorer bar, which draws a
        /// special group and a bordered group differently.
        /// </summary>
        public bool SpecialGroup { get; set; }
        public bool ShowGroupCaption { get; set; } = true;
        public bool ShowGroupBorder { get; set; }
        public int ImageIndex { get; set; } = -1;
        public Image Image { get; set; }
        public bool Container { get; set; }
        public int ContainerHeight { get; set; } = 100;
        public ExplorerBarContainerControl ContainerControl { get { return container; } set { container = value; if (value != null) value.Group = this; Changed(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; if (container != null) container.Enabled = value; Changed(); } }
        bool enabled = true;
        public UIStateStyles StateStyles { get; } = new UIStateStyles();
        public ExplorerBarItemCollection Items { get; private set; }
        internal void Changed() { owner?.Relayout(); }
    }
    public class ExplorerBarGroupCollection : CollectionBase
    {
        readonly ExplorerBar owner;
        internal ExplorerBarGroupCollection(ExplorerBar owner) { this.owner = owner; }
        public ExplorerBarGroup this[int i] { get { return (ExplorerBarGroup)List[i]; } }
        public ExplorerBarGroup this[string key] { get { foreach (ExplorerBarGroup g in List) if (string.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase)) return g; return null; } }
        public ExplorerBarGroup Add(ExplorerBarGroup g) { g.owner = owner; List.Add(g); owner.Relayout(); return g; }
        public ExplorerBarGroup Add(string key, string text) { return Add(new ExplorerBarGroup(key, text)); }
        public void AddRange(ExplorerBarGroup[] gs) { foreach (var g in gs) { g.owner = owner; List.Add(g); } owner.Relayout(); }
        public void Remove(ExplorerBarGroup g) { List.Remove(g); owner.Relayout(); }
        protected override void OnClearComplete() { owner.Relayout(); }
    }

    /// <summary>Stacks its groups: a caption button (expands/collapses), then the items as links or the container.</summary>
    public class ExplorerBar : Panel, ISupportInitialize
    {
        bool initializing;
        public ExplorerBar() { Groups = new ExplorerBarGroupCollection(this); AutoScroll = true; BackColor = SystemColors.Window; }
        public ExplorerBarGroupCollection Groups { get; private set; }
        public ImageList ImageList { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public BackgroundThemeStyle BackgroundThemeStyle { get; set; }
        public int GroupSeparation { get; set; } = 8;
        public event ItemEventHandler ItemClick;

        public ExplorerBarItem GetItemAt(int x, int y)
        {
            foreach (ExplorerBarGroup g in Groups) foreach (ExplorerBarItem i in g.Items)
                    if (i.link != null && i.link.Visible && i.link.Bounds.Contains(x, y)) return i;
            return null;
        }
        readonly System.Collections.Generic.List<Control> generated = new System.Collections.Generic.List<Control>();
        internal void Relayout()
        {
            if (initializing) return;
            SuspendLayout();
            foreach (var c in generated) { Controls.Remove(c); c.Dispose(); }
            generated.Clear();
            int y = 4, w = Math.Max(50, ClientSize.Width - 8);
            foreach (ExplorerBarGroup g in Groups)
            {
                if (g.ContainerControl != null) g.ContainerControl.Visible = false;
                if (!g.Visible) continue;
                if (g.ShowGroupCaption)
                {
                    var grp = g;
                    var cap = new Label { Text = (g.Expandable ? (g.Expanded ? "▾ " : "▸ ") : "") + g.Text, Location = new Point(4, y), Width = w, Height = Font.Height + 8, TextAlign = ContentAlignment.MiddleLeft, BackColor = SystemColors.ActiveCaption, ForeColor = SystemColors.ActiveCaptionText, Font = new Font(Font, FontStyle.Bold) };
                    cap.Click += (s, e) => { if (grp.Expandable) grp.Expanded = !grp.Expanded; };
                    Controls.Add(cap); generated.Add(cap);
                    y += cap.Height;
                }
                if (!g.Expanded) { y += GroupSeparation; continue; }
                if (g.ContainerControl != null)
                {
                    var cc = g.ContainerControl;
                    if (cc.Parent != this) Controls.Add(cc);
                    cc.Location = new Point(4, y); cc.Width = w; cc.Height = g.ContainerHeight; cc.Visible = true;
                    y += cc.Height;
                }
                foreach (ExplorerBarItem i in g.Items)
                {
                    if (!i.Visible) { i.link = null; continue; }
                    var item = i;
                    var l = new LinkLabel { Text = i.Text, Location = new Point(12, y), Width = w - 8, Height = Font.Height + 6, Tag = i };
                    l.LinkClicked += (s, e) => ItemClick?.Invoke(this, new ItemEventArgs(item));
                    l.MouseDown += (s, e) => OnMouseDown(new MouseEventArgs(e.Button, e.Clicks, e.X + l.Left, e.Y + l.Top, e.Delta));
                    i.link = l;
                    Controls.Add(l); generated.Add(l);
                    y += l.Height;
                }
                y += GroupSeparation;
            }
            ResumeLayout();
        }
        protected override void OnResize(EventArgs eventargs) { base.OnResize(eventargs); if (!initializing) Relayout(); }
        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; Relayout(); }
    }
}

namespace Janus.Data
{
    /// <summary>Base of the grid's keyed collections (groups, sort keys, format conditions, format styles).</summary>
    public class JanusCollectionBase : CollectionBase
    {
    }
}
