// Stands in for the Janus docking panels (Janus.Windows.UI.Dock): a panel manager, panel groups and panels with
// inner containers, placed on the form with the dock side and size the designer's panel info gives. Groups show
// their panels as tiles or, for tabbed/Outlook styles, one selected panel with a button per panel; panels have a
// caption and can be closed. Written from this program's designers and code.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.UI.Dock
{
    public class PanelActionEventArgs : EventArgs
    {
        public PanelActionEventArgs(UIPanelBase panel) { Panel = panel; }
        public UIPanelBase Panel { get; private set; }
    }
    public delegate void PanelActionEventHandler(object sender, PanelActionEventArgs e);
    public class GroupSelectedPanelChangedEventArgs : EventArgs
    {
        public GroupSelectedPanelChangedEventArgs(UIPanelGroup group, UIPanelBase selected) { Group = group; SelectedPanel = selected; }
        public UIPanelGroup Group { get; private set; }
        public UIPanelBase SelectedPanel { get; private set; }
    }
    public delegate void GroupSelectedPanelChangedEventHandler(object sender, GroupSelectedPanelChangedEventArgs e);

    /// <summary>Colour scheme of floating windows and Office 2007 panels; values are kept.</summary>
    public class JanusColorScheme : ISupportInitialize
    {
        public string Name { get; set; }
        public Color BorderColor { get; set; }
        public Color BackColor { get; set; }
        public Color CaptionBackColor { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Default settings of the panels of a manager; caption styles are applied to captions.</summary>
    public class PanelSettings
    {
        public UIFormatStyle ActiveCaptionFormatStyle { get; } = new UIFormatStyle();
        public UIFormatStyle CaptionFormatStyle { get; } = new UIFormatStyle();
        public UIStateStyles TabStateStyles { get; } = new UIStateStyles();
        public PanelCaptionStyle CaptionStyle { get; set; }
        public PanelCaptionVisualStyle CaptionVisualStyle { get; set; }
        public CaptionDoubleClickAction CaptionDoubleClickAction { get; set; }
        public Size ImageSize { get; set; } = new Size(16, 16);
        public bool ShowCaptions { get; set; } = true;
        public bool ShowGripper { get; set; }
        public InheritableBoolean CloseButtonVisible { get; set; } = InheritableBoolean.Default;
        public InheritableBoolean AutoHideButtonVisible { get; set; } = InheritableBoolean.Default;
        public int CaptionHeight { get; set; }
    }

    /// <summary>Common base of panels and panel groups: a caption bar over a content area.</summary>
    public class UIPanelBase : Panel, ISupportInitialize
    {
        internal UIPanelManager manager;
        internal UIPanelGroup group;
        bool closed;
        InheritableBoolean captionVisible = InheritableBoolean.Default;
        protected readonly Label caption;
        public UIPanelBase()
        {
            caption = new Label { Dock = System.Windows.Forms.DockStyle.Top, Height = 22, TextAlign = ContentAlignment.MiddleLeft, BackColor = SystemColors.ActiveCaption, ForeColor = SystemColors.ActiveCaptionText, Padding = new Padding(4, 0, 0, 0) };
            Controls.Add(caption);
        }
        public Guid Id { get; set; }
        public override string Text { get { return base.Text; } set { base.Text = value; caption.Text = value; } }
        public InheritableBoolean CaptionVisible { get { return captionVisible; } set { captionVisible = value; UpdateCaption(); } }
        /// <summary>
        /// No close or auto-hide button is drawn in this stub's caption, which is only a label with
        /// the text and icon, so these settings and the manager's defaults are kept without effect;
        /// Janus shows these buttons in the panel's caption bar.
        /// </summary>
        public InheritableBoolean CloseButtonVisible { get; set; } = InheritableBoolean.Default;
        public InheritableBoolean AutoHideButtonVisible { get; set; } = InheritableBoolean.Default;
        public bool AllowResize { get; set; } = true;
        /// <summary>
        /// In this stub AutoHide only decides whether Activate sets AutoHideActive. The panel is
        /// never collapsed to a strip at the form's edge or slid out, as Janus auto-hide panels
        /// are.
        /// </summary>
        public bool AutoHide { get; set; }
        /// <summary>An auto-hidden panel that is shown (slid out) at the moment.</summary>
        public bool AutoHideActive { get; set; }
        public Image Image { get; set; }
        Icon icon;
        /// <summary>The panel's icon: it becomes the panel's image and is drawn in its caption bar (at its right end, clear of the text).</summary>
        public Icon Icon
        {
            get { return icon; }
            set
            {
                icon = value;
                Image = value?.ToBitmap();
                caption.Image = Image;
                caption.ImageAlign = ContentAlignment.MiddleRight;
            }
        }
        public int ImageIndex { get; set; } = -1;
        public PanelImageAlignment ImageAlignment { get; set; }
        public PanelDockState DockState { get; set; } = PanelDockState.Docked;
        public PanelDockStyle DockStyle { get { return dockStyle; } set { dockStyle = value; if (manager != null && group == null) ApplyDock(); } }
        PanelDockStyle dockStyle = PanelDockStyle.Fill;
        public Size FloatingSize { get; set; }
        public Point FloatingLocation { get; set; }
        public UIFormatStyle CaptionFormatStyle { get; } = new UIFormatStyle();
        public UIFormatStyle ActiveCaptionFormatStyle { get; } = new UIFormatStyle();
        public UIFormatStyle InfoTextFormatStyle { get; } = new UIFormatStyle();
        public UIFormatStyle PanelFormatStyle { get; } = new UIFormatStyle();
        public string InfoText { get; set; }
        public PanelVisualStyle VisualStyle { get; set; }
        public string ToolTipText { get; set; }
        public UIPanelGroup PanelGroup { get { return group; } }
        public UIPanelManager PanelManager { get { return manager; } }
        public new BorderStyle BorderStyle { get; set; }
        /// <summary>Closed panels are hidden; reopening shows them again.</summary>
        public bool Closed
        {
            get { return closed; }
            set
            {
                if (closed == value) return;
                closed = value;
                Visible = !value;
                manager?.RaisePanelClosedChanged(this);
                group?.OnChildClosedChanged(this);
            }
        }
        internal void ApplyDock()
        {
            switch (dockStyle)
            {
                case PanelDockStyle.Left: Dock = System.Windows.Forms.DockStyle.Left; break;
                case PanelDockStyle.Right: Dock = System.Windows.Forms.DockStyle.Right; break;
                case PanelDockStyle.Top: Dock = System.Windows.Forms.DockStyle.Top; break;
                case PanelDockStyle.Bottom: Dock = System.Windows.Forms.DockStyle.Bottom; break;
                default: Dock = System.Windows.Forms.DockStyle.Fill; break;
            }
        }
        internal void UpdateCaption()
        {
            bool show = captionVisible != InheritableBoolean.False && (manager == null || manager.DefaultPanelSettings.ShowCaptions || captionVisible == InheritableBoolean.True);
            if (group != null && group.ShowsOneAtATime) show = false;
            caption.Visible = show;
            var st = manager?.DefaultPanelSettings.CaptionFormatStyle;
            var own = CaptionFormatStyle;
            caption.Font = own.ResolveFont(st != null ? st.ResolveFont(Font) : Font);
            if (!own.ForeColor.IsEmpty) caption.ForeColor = own.ForeColor; else if (st != null && !st.ForeColor.IsEmpty) caption.ForeColor = st.ForeColor;
            if (!own.BackColor.IsEmpty) caption.BackColor = own.BackColor;
        }
        /// <summary>Shows the panel (reopened if closed, slid out if auto-hidden, selected in its group) and gives it the focus.</summary>
        public void Activate()
        {
            Closed = false;
            Visible = true;
            if (AutoHide) AutoHideActive = true;
            if (group != null) group.SelectedPanel = this;
            BringToFront();
            Focus();
        }
        public virtual void BeginInit() { }
        public virtual void EndInit() { UpdateCaption(); }
    }

    /// <summary>A panel: a caption and an inner container holding the controls.</summary>
    public partial class UIPanel : UIPanelBase
    {
        UIPanelInnerContainer inner;
        public UIPanel() { }
        public UIPanel(string text) { Text = text; }
        public UIPanelInnerContainer InnerContainer
        {
            // A panel made by code (not by the designer, which gives it one) has its content area
            // the moment it is asked for.
            get { if (inner == null) InnerContainer = new UIPanelInnerContainer(); return inner; }
            set
            {
                if (inner != null) Controls.Remove(inner);
                inner = value;
                if (inner != null) { inner.Dock = System.Windows.Forms.DockStyle.Fill; Controls.Add(inner); inner.BringToFront(); }
            }
        }
    }

    /// <summary>The content area of a UIPanel.</summary>
    public class UIPanelInnerContainer : Panel, ISupportInitialize
    {
        public UIPanelInnerContainer() { }
        // The designer brackets its settings with these (as for the panel it belongs to): its layout waits till they are all made.
        public void BeginInit() { SuspendLayout(); }
        public void EndInit() { ResumeLayout(); }
    }

    /// <summary>Panels of a group or manager.</summary>
    public class UIPanelCollection : IEnumerable
    {
        readonly List<UIPanelBase> items = new List<UIPanelBase>();
        readonly object owner;
        internal UIPanelCollection(object owner) { this.owner = owner; }
        public int Count { get { return items.Count; } }
        public UIPanelBase this[int index] { get { return items[index]; } }
        public UIPanelBase this[string name] { get { foreach (var p in items) if (string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase)) return p; return null; } }
        public UIPanelBase Add(UIPanelBase panel)
        {
            if (items.Contains(panel)) return panel;
            items.Add(panel);
            if (owner is UIPanelGroup g) g.AddChild(panel);
            if (owner is UIPanelManager m) m.Register(panel);
            return panel;
        }
        public void AddRange(UIPanelBase[] ps) { foreach (var p in ps) Add(p); }
        public void Remove(UIPanelBase panel) { if (items.Remove(panel) && owner is UIPanelGroup g) g.RemoveChild(panel); }
        public bool Contains(UIPanelBase panel) { return items.Contains(panel); }
        public void Clear() { foreach (var p in items.ToArray()) Remove(p); }
        public int IndexOf(UIPanelBase panel) { return items.IndexOf(panel); }
        public IEnumerator GetEnumerator() { return items.ToArray().GetEnumerator(); }
        internal List<UIPanelBase> List { get { return items; } }
    }

    /// <summary>A group of panels shown as tiles or as one selected panel at a time.</summary>
    public class UIPanelGroup : UIPanelBase
    {
        readonly FlowLayoutPanel selector;
        readonly Panel body;
        UIPanelBase selected;
        PanelGroupStyle groupStyle = PanelGroupStyle.Default;
        public UIPanelGroup()
        {
            Panels = new UIPanelCollection(this);
            body = new Panel { Dock = System.Windows.Forms.DockStyle.Fill };
            selector = new FlowLayoutPanel { Dock = System.Windows.Forms.DockStyle.Bottom, AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, Visible = false, FlowDirection = FlowDirection.TopDown, WrapContents = false };
            Controls.Add(body);
            Controls.Add(selector);
            body.BringToFront();
            body.Resize += (s, e) => LayoutChildren();
        }
        public UIPanelCollection Panels { get; private set; }
        public PanelGroupStyle GroupStyle { get { return groupStyle; } set { groupStyle = value; LayoutChildren(); } }
        public bool StaticGroup { get; set; }
        public bool ShowSingleTab { get; set; }
        /// <summary>
        /// The tab font and tab layout mode are only stored in this stub. A one-at-a-time group
        /// shows a column of flat buttons at its bottom edge (see AddChild), not tabs as Janus
        /// draws them.
        /// </summary>
        public Font TabFont { get; set; }
        public TabLayoutMode TabLayoutMode { get; set; }
        public bool AllowPanelDrop { get; set; } = true;
        public bool AllowPanelDrag { get; set; } = true;
        public OutlookButtons VisibleOutlookButtons { get; set; }
        public JanusColorScheme Office2007ColorScheme { get; } = new JanusColorScheme();
        public event PanelActionEventHandler SelectedPanelChanged;

        internal bool ShowsOneAtATime
        {
            get
            {
                switch (groupStyle)
                {
                    case PanelGroupStyle.Tab: case PanelGroupStyle.Tabbed: case PanelGroupStyle.LightTab:
                    case PanelGroupStyle.OutlookNavigator: case PanelGroupStyle.OutlookNavigationPane:
                        return true;
                }
                return false;
            }
        }
        public UIPanelBase SelectedPanel
        {
            get { return selected ?? (Panels.Count > 0 ? Panels[0] : null); }
            set
            {
                if (selected == value) return;
                selected = value;
                LayoutChildren();
                if (value != null)
                {
                    SelectedPanelChanged?.Invoke(this, new PanelActionEventArgs(value));
                    manager?.RaiseGroupSelectedPanelChanged(this, value);
                }
            }
        }
        internal void AddChild(UIPanelBase p)
        {
            p.group = this;
            p.manager = manager;
            body.Controls.Add(p);
            // Each child gets one full-width, left-aligned button in the bottom strip, whatever
            // the group style, so the tab and Outlook styles look alike here. The button's Tag
            // ties it back to the panel, so RemoveChild and LayoutChildren can find it.
            var b = new Button { Text = p.Text, AutoSize = false, Height = 26, FlatStyle = FlatStyle.Flat, TextAlign = ContentAlignment.MiddleLeft, Tag = p };
            b.Click += (s, e) => SelectedPanel = p;
            p.TextChanged += (s, e) => b.Text = p.Text;
            selector.Controls.Add(b);
            LayoutChildren();
        }
        internal void RemoveChild(UIPanelBase p)
        {
            body.Controls.Remove(p);
            foreach (Control c in selector.Controls) if (c.Tag == p) { selector.Controls.Remove(c); break; }
            if (selected == p) selected = null;
            LayoutChildren();
        }
        internal void OnChildClosedChanged(UIPanelBase p) { LayoutChildren(); }
        internal void SetManager(UIPanelManager m)
        {
            manager = m;
            foreach (UIPanelBase p in Panels) { p.manager = m; if (p is UIPanelGroup g) g.SetManager(m); p.UpdateCaption(); }
            UpdateCaption();
        }

        /// <summary>Places the child panels: the selected one filling the group, or all as tiles.</summary>
        void LayoutChildren()
        {
            var visible = new List<UIPanelBase>();
            foreach (UIPanelBase p in Panels) if (!p.Closed) visible.Add(p);
            bool one = ShowsOneAtATime;
            // The Outlook styles always show a button per panel, and the group's caption names the selected panel.
            bool outlook = groupStyle == PanelGroupStyle.OutlookNavigator || groupStyle == PanelGroupStyle.OutlookNavigationPane;
            selector.Visible = one && (visible.Count > 1 || ShowSingleTab || outlook);
            foreach (Control c in selector.Controls) { c.Width = Math.Max(selector.Width, Width - 2); c.Visible = c.Tag is UIPanelBase pb && !pb.Closed; }
            var sel = SelectedPanel;
            if (sel != null && sel.Closed && visible.Count > 0) sel = visible[0];
            if (outlook && sel != null) caption.Text = sel.Text;
            int n = visible.Count;
            var area = body.ClientRectangle;
            for (int i = 0; i < n; i++)
            {
                var p = visible[i];
                p.Dock = System.Windows.Forms.DockStyle.None;
                p.UpdateCaption();
                if (one)
                {
                    p.Visible = p == sel;
                    p.Bounds = area;
                }
                else
                {
                    p.Visible = true;
                    if (groupStyle == PanelGroupStyle.VerticalTiles)
                    {
                        int w = area.Width / Math.Max(1, n);
                        p.Bounds = new Rectangle(area.X + i * w, area.Y, i == n - 1 ? area.Width - i * w : w, area.Height);
                    }
                    else
                    {
                        int h = area.Height / Math.Max(1, n);
                        p.Bounds = new Rectangle(area.X, area.Y + i * h, area.Width, i == n - 1 ? area.Height - i * h : h);
                    }
                }
                p.Anchor = AnchorStyles.Top | AnchorStyles.Left;
            }
        }
        public override void EndInit() { base.EndInit(); LayoutChildren(); }
    }

    /// <summary>Holds a form's panels and places them with the designer's dock information.</summary>
    public class UIPanelManager : Component, ISupportInitialize
    {
        readonly Dictionary<Guid, PanelDockStyle> docks = new Dictionary<Guid, PanelDockStyle>();
        readonly Dictionary<Guid, Size> sizes = new Dictionary<Guid, Size>();
        readonly Dictionary<Guid, PanelGroupStyle> styles = new Dictionary<Guid, PanelGroupStyle>();
        public UIPanelManager() { Panels = new UIPanelCollection(this); }
        public UIPanelManager(IContainer container) : this() { container?.Add(this); }
        public UIPanelCollection Panels { get; private set; }
        public Control ContainerControl { get; set; }
        public PanelSettings DefaultPanelSettings { get; } = new PanelSettings();
        public ImageList ImageList { get; set; }
        /// <summary>
        /// In this stub the drag, drop and auto-hide animation flags are only stored. The user can
        /// never drag a panel to another side or group, or undock it, as Janus lets them when these
        /// are true.
        /// </summary>
        public bool AllowPanelDrag { get; set; } = true;
        public bool AllowPanelDrop { get; set; } = true;
        public bool AllowAutoHideAnimation { get; set; }
        public Janus.Windows.UI.TextFormatFlags DocumentTabTextFormat { get; set; }
        public JanusColorScheme FloatingWindowColorScheme { get; set; }
        public PanelVisualStyle VisualStyle { get; set; }
        public bool Tab { get; set; }
        public event PanelActionEventHandler PanelClosedChanged;
        public event GroupSelectedPanelChangedEventHandler GroupSelectedPanelChanged;
        internal void RaisePanelClosedChanged(UIPanelBase p) { PanelClosedChanged?.Invoke(this, new PanelActionEventArgs(p)); }
        internal void RaiseGroupSelectedPanelChanged(UIPanelGroup g, UIPanelBase p) { GroupSelectedPanelChanged?.Invoke(this, new GroupSelectedPanelChangedEventArgs(g, p)); }

        internal void Register(UIPanelBase p)
        {
            p.manager = this;
            if (p is UIPanelGroup g) g.SetManager(this);
            Apply(p);
        }

        public void BeginPanelInfo() { docks.Clear(); sizes.Clear(); }
        /// <summary>Dock side and size of a top-level panel or group.</summary>
        public void AddDockPanelInfo(Guid id, PanelGroupStyle groupStyle, PanelDockStyle dockStyle, bool staticGroup, Size size, bool visible)
        { docks[id] = dockStyle; sizes[id] = size; styles[id] = groupStyle; }
        public void AddDockPanelInfo(Guid id, PanelDockStyle dockStyle, Size size, bool visible) { docks[id] = dockStyle; sizes[id] = size; }
        public void AddDockPanelInfo(Guid id, PanelDockStyle dockStyle, bool autoHide, Size size, bool visible) { docks[id] = dockStyle; sizes[id] = size; }
        /// <summary>Place of a panel inside its parent group; the group lays its panels out.</summary>
        public void AddDockPanelInfo(Guid id, Guid parentId, int size, bool visible) { }
        public void AddDockPanelInfo(Guid id, Guid parentId, PanelGroupStyle groupStyle, bool staticGroup, int size, bool visible) { styles[id] = groupStyle; }
        public void AddDockPanelInfo(Guid id, Guid parentId, bool autoHide, int size, bool visible) { }
        /// <summary>
        /// The floating layout info is dropped in this stub, so a location or size given here is
        /// never applied and the panel stays wherever the docked info puts it; the Janus manager
        /// uses this info to show panels in floating windows.
        /// </summary>
        public void AddFloatingPanelInfo(Guid id, PanelGroupStyle groupStyle, bool staticGroup, Point location, Size size, bool visible) { }
        public void AddFloatingPanelInfo(Guid id, Point location, Size size, bool visible) { }
        /// <summary>Place of a panel inside its parent group while floating; the stand-in keeps panels docked.</summary>
        public void AddFloatingPanelInfo(Guid id, Guid parentId, PanelGroupStyle groupStyle, bool staticGroup, int size, bool visible) { }
        public void AddFloatingPanelInfo(Guid id, Guid parentId, int size, bool visible) { }
        public void EndPanelInfo() { foreach (UIPanelBase p in Panels) Apply(p); }

        void Apply(UIPanelBase p)
        {
            PanelDockStyle d;
            if (docks.TryGetValue(p.Id, out d))
            {
                p.DockStyle = d;
                p.ApplyDock();
                Size s;
                if (sizes.TryGetValue(p.Id, out s) && s.Width > 0 && s.Height > 0)
                {
                    if (d == PanelDockStyle.Left || d == PanelDockStyle.Right) p.Width = s.Width;
                    else if (d == PanelDockStyle.Top || d == PanelDockStyle.Bottom) p.Height = s.Height;
                }
                if (d == PanelDockStyle.Fill) p.BringToFront();
            }
            p.UpdateCaption();
        }
        public void BeginInit() { }
        public void EndInit() { EndPanelInfo(); }
    }
}
