// Stands in for the Janus tab control (Janus.Windows.UI.Tab.UITab / UITabPage) on a WinForms TabControl: pages by
// key, pages hidden and shown again (TabVisible), the selected page and the SelectedTabChanged event with the page.
// Appearance values designers set are kept. Written from this program's designers and code.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.UI.Tab
{
    public class TabEventArgs : EventArgs
    {
        public TabEventArgs(UITabPage page) { Page = page; }
        public UITabPage Page { get; private set; }
    }
    public delegate void TabEventHandler(object sender, TabEventArgs e);
    public class TabCancelEventArgs : CancelEventArgs
    {
        public TabCancelEventArgs(UITabPage page) { Page = page; }
        public UITabPage Page { get; private set; }
    }
    public delegate void TabCancelEventHandler(object sender, TabCancelEventArgs e);

    /// <summary>A page of a UITab.</summary>
    public class UITabPage : TabPage
    {
        internal UITab owner;
        bool tabVisible = true;
        public UITabPage() { UseVisualStyleBackColor = false; }
        public UITabPage(string text) : this() { Text = text; }
        public string Key { get { return key ?? ""; } set { key = value; } }
        string key;
        /// <summary>Shows or hides the page's tab.</summary>
        public bool TabVisible { get { return tabVisible; } set { if (tabVisible == value) return; tabVisible = value; owner?.SyncPages(); } }
        public new bool Visible { get { return TabVisible; } set { TabVisible = value; } }
        public new bool Enabled { get { return base.Enabled; } set { base.Enabled = value; } }
        public bool Selected
        {
            get { return owner != null && owner.SelectedTab == this; }
            set { if (value && owner != null) owner.SelectedTab = this; }
        }
        public int Index { get { return owner == null ? -1 : owner.TabPages.IndexOf(this); } }
        public UIStateStyles StateStyles { get; } = new UIStateStyles();
        public UIFormatStyle PanelFormatStyle { get; } = new UIFormatStyle();
        public bool ShowCloseButton { get; set; }
        public UITab TabControl { get { return owner; } }
    }

    /// <summary>The pages of a UITab in order, hidden ones included.</summary>
    public class UITabPageCollection : IEnumerable
    {
        readonly UITab owner;
        internal readonly List<UITabPage> pages = new List<UITabPage>();
        internal UITabPageCollection(UITab owner) { this.owner = owner; }
        public int Count { get { return pages.Count; } }
        public UITabPage this[int index] { get { return pages[index]; } }
        public UITabPage this[string key]
        {
            get
            {
                foreach (var p in pages) if (string.Equals(p.Key, key, StringComparison.OrdinalIgnoreCase)) return p;
                foreach (var p in pages) if (string.Equals(p.Name, key, StringComparison.OrdinalIgnoreCase)) return p;
                return null;
            }
        }
        public UITabPage Add(UITabPage page) { Insert(pages.Count, page); return page; }
        public UITabPage Add(string text) { return Add(new UITabPage(text)); }
        public UITabPage Add(string key, string text) { var p = new UITabPage(text) { Key = key, Name = key }; return Add(p); }
        public void AddRange(UITabPage[] ps) { foreach (var p in ps) if (!pages.Contains(p)) Add(p); }
        public void Insert(int index, UITabPage page)
        {
            if (pages.Contains(page)) return;
            page.owner = owner;
            pages.Insert(Math.Min(index, pages.Count), page);
            owner.SyncPages();
        }
        public void Remove(UITabPage page) { if (pages.Remove(page)) { page.owner = null; owner.SyncPages(); } }
        public void RemoveAt(int index) { Remove(pages[index]); }
        public void Clear() { foreach (var p in pages) p.owner = null; pages.Clear(); owner.SyncPages(); }
        public bool Contains(UITabPage page) { return pages.Contains(page); }
        public bool Contains(string key) { return this[key] != null; }
        public int IndexOf(UITabPage page) { return pages.IndexOf(page); }
        public IEnumerator GetEnumerator() { return pages.ToArray().GetEnumerator(); }
        internal void Adopt(UITabPage page) { if (!pages.Contains(page)) { page.owner = owner; pages.Add(page); } }
    }

    [DefaultEvent("SelectedTabChanged")]
    public class UITab : TabControl, ISupportInitialize
    {
        readonly UITabPageCollection pages;
        bool syncing;
        UITabPage lastSelected;
        public UITab() { pages = new UITabPageCollection(this); }
        public new UITabPageCollection TabPages { get { return pages; } }
        public new UITabPage SelectedTab
        {
            get { return base.SelectedTab as UITabPage; }
            set { if (value == null) return; if (!value.TabVisible) value.TabVisible = true; base.SelectedTab = value; }
        }
        public TabStripAlignment TabStripAlignment
        {
            get { return Alignment == TabAlignment.Bottom ? TabStripAlignment.Bottom : Alignment == TabAlignment.Left ? TabStripAlignment.Left : Alignment == TabAlignment.Right ? TabStripAlignment.Right : TabStripAlignment.Top; }
            set { Alignment = value == TabStripAlignment.Bottom ? TabAlignment.Bottom : value == TabStripAlignment.Left ? TabAlignment.Left : value == TabStripAlignment.Right ? TabAlignment.Right : TabAlignment.Top; }
        }
        public TabVisualStyle VisualStyle { get; set; }
        public bool UseThemes { get; set; }
        public bool ShowFocusRectangle { get; set; }
        public UIStateStyles TabsStateStyles { get; } = new UIStateStyles();
        public UIFormatStyle PanelFormatStyle { get; } = new UIFormatStyle();
        public UIFormatStyle TabStripFormatStyle { get; } = new UIFormatStyle();
        public TextOrientation TextOrientation { get; set; }
        public FormatTextAlignment TextAlignment { get; set; }
        public TabAppearance TabAppearance { get; set; }
        public new TabAppearance Appearance { get { return TabAppearance; } set { TabAppearance = value; } }
        public PageBorder PageBorder { get; set; }
        public Font TabFont { get { return Font; } set { if (value != null) Font = value; } }
        public int TabStripOffset { get; set; }
        public bool FocusOnClick { get; set; } = true;
        public bool MultiLine { get { return Multiline; } set { Multiline = value; } }
        public event TabEventHandler SelectedTabChanged;
        public event TabCancelEventHandler SelectingTab;

        protected virtual void OnSelectedTabChanged(TabEventArgs e) { SelectedTabChanged?.Invoke(this, e); }

        /// <summary>Shows the visible pages in order in the underlying TabControl.</summary>
        internal void SyncPages()
        {
            if (syncing) return;
            syncing = true;
            try
            {
                var sel = base.SelectedTab;
                var want = new List<TabPage>();
                foreach (var p in pages.pages) if (p.TabVisible) want.Add(p);
                bool same = want.Count == base.TabPages.Count;
                for (int i = 0; same && i < want.Count; i++) same = base.TabPages[i] == want[i];
                if (!same)
                {
                    SuspendLayout();
                    for (int i = base.TabPages.Count - 1; i >= 0; i--) if (!want.Contains(base.TabPages[i])) base.TabPages.RemoveAt(i);
                    for (int i = 0; i < want.Count; i++)
                    {
                        int at = base.TabPages.IndexOf(want[i]);
                        if (at == i) continue;
                        if (at >= 0) base.TabPages.Remove(want[i]);
                        base.TabPages.Insert(i, want[i]);
                    }
                    ResumeLayout();
                    if (sel != null && want.Contains(sel)) base.SelectedTab = sel;
                    // A page moved into the selected place is shown (Mono's TabPage.Visible setter does nothing).
                    if (base.SelectedTab != null) base.SelectedTab.Show();
                }
                ParkHiddenPages();
            }
            finally { syncing = false; }
            RaiseIfChanged();
        }

        // The real control keeps its hidden pages among its child controls, so a form finds the
        // controls on them (its data items are read and saved with the record, its bindings work).
        // A TabControl shows a tab for every page it holds: hidden pages stay in the form's control
        // tree in a hidden panel beside the tab control instead.
        Panel hiddenPages;
        void ParkHiddenPages()
        {
            if (Parent == null) return;
            if (hiddenPages == null) hiddenPages = new Panel { Visible = false, Name = Name + "_HiddenPages" };
            if (hiddenPages.Parent != Parent) Parent.Controls.Add(hiddenPages);
            foreach (var p in pages.pages)
                if (!p.TabVisible && p.Parent != hiddenPages) hiddenPages.Controls.Add(p);
            for (int i = hiddenPages.Controls.Count - 1; i >= 0; i--)
                if (!(hiddenPages.Controls[i] is UITabPage p) || !pages.pages.Contains(p) || p.TabVisible) hiddenPages.Controls.RemoveAt(i);
        }
        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            if (!syncing) { syncing = true; try { ParkHiddenPages(); } finally { syncing = false; } }
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (!syncing && e.Control is UITabPage p && !pages.Contains(p)) pages.Adopt(p);
        }
        protected override void OnSelecting(TabControlCancelEventArgs e)
        {
            base.OnSelecting(e);
            if (e.TabPage is UITabPage p) { var ce = new TabCancelEventArgs(p); SelectingTab?.Invoke(this, ce); if (ce.Cancel) e.Cancel = true; }
        }
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            if (!syncing) RaiseIfChanged();
        }
        void RaiseIfChanged()
        {
            // Between BeginInit and EndInit (the designer's initialization) the change is held
            // back: EndInit raises it once the pages and the controls on them are set up.
            if (initializing) return;
            var cur = SelectedTab;
            if (cur == lastSelected) return;
            lastSelected = cur;
            OnSelectedTabChanged(new TabEventArgs(cur));
        }
        bool initializing;
        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; SyncPages(); }
    }
}
