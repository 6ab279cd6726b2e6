// Stands in for the Janus command bars (Janus.Windows.UI.CommandBars): a command manager holding commands by key,
// menu bars and toolbars in rebars, and context menus, shown with WinForms ToolStrips. Command instances placed in
// bars share the state of the manager's command of the same key; clicking raises the command's Click and the
// bar's/menu's/manager's CommandClick, and Visible, Enabled and Checked are honoured. Written from this program's
// designers and code.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.UI.CommandBars
{
    public class CommandEventArgs : EventArgs
    {
        public CommandEventArgs(UICommand command) { Command = command; }
        public UICommand Command { get; private set; }
    }
    public delegate void CommandEventHandler(object sender, CommandEventArgs e);

    public class UICommandCategory
    {
        public UICommandCategory() { }
        public UICommandCategory(string name) { CategoryName = name; }
        public string CategoryName { get; set; }
        public string Name { get { return CategoryName; } set { CategoryName = value; } }
    }
    public class UICommandCategoryCollection : CollectionBase
    {
        public UICommandCategory this[int i] { get { return (UICommandCategory)List[i]; } }
        public UICommandCategory Add(UICommandCategory c) { List.Add(c); return c; }
        public void AddRange(UICommandCategory[] cs) { foreach (var c in cs) Add(c); }
    }

    /// <summary>A command: a definition in the manager, or an instance of it placed in a bar, menu or parent command.</summary>
    [DefaultEvent("Click")]
    public class UICommand : Component
    {
        string key, text, toolTip;
        InheritableBoolean visible = InheritableBoolean.Default, enabled = InheritableBoolean.Default, isChecked = InheritableBoolean.Default;
        CommandType commandType = CommandType.Command;
        internal object owner;                       // manager, bar, context menu or parent command
        internal readonly List<ToolStripItem> items = new List<ToolStripItem>();
        object controlValue;

        public UICommand() { Commands = new UICommandCollection(this); }
        public UICommand(string key) : this() { this.key = key; }
        public UICommand(string key, string text) : this(key) { this.text = text; }
        public UICommand(string key, string text, CommandType commandType) : this(key, text) { this.commandType = commandType; }

        public string Key { get { return key; } set { key = value; } }
        public string Name { get; set; }
        public string Text { get { return text ?? Definition?.text ?? ""; } set { text = value; Refresh(); } }
        public string ToolTipText { get { return toolTip ?? Definition?.toolTip; } set { toolTip = value; Refresh(); } }
        public CommandType CommandType { get { return commandType; } set { commandType = value; } }
        public CommandStyle CommandStyle { get; set; } = CommandStyle.Default;
        public Icon Icon { get { return icon ?? Definition?.icon; } set { icon = value; Refresh(); } }
        Icon icon;
        public Image Image { get { return image ?? Definition?.image; } set { image = value; Refresh(); } }
        Image image;
        public int ImageIndex { get { return imageIndex >= 0 ? imageIndex : (Definition?.imageIndex ?? -1); } set { imageIndex = value; Refresh(); } }
        int imageIndex = -1;
        /// <summary>The image of the list named by key (kept; the bars show ImageIndex's).</summary>
        public string ImageKey { get; set; }
        public int LargeImageIndex { get; set; } = -1;
        public string LargeImageKey { get; set; }
        public object Tag { get; set; }
        public string TagString { get; set; }
        public string CategoryName { get; set; }
        public Shortcut Shortcut { get; set; }
        public bool ShowShortcutInToolTips { get; set; }
        public int MergeOrder { get; set; }
        public int ControlWidth { get; set; }
        public InheritableBoolean IsEditableControl { get; set; }
        public InheritableBoolean MdiList { get; set; }
        public ContentAlignment ImageAlignment { get; set; }
        public ContentAlignment TextAlignment { get; set; }
        public UICommandCollection Commands { get; private set; }

        public InheritableBoolean Visible { get { return visible; } set { visible = value; RefreshAll(); } }
        public InheritableBoolean Enabled { get { return enabled; } set { enabled = value; RefreshAll(); } }
        public InheritableBoolean Checked { get { return isChecked; } set { isChecked = value; RefreshAll(); } }

        /// <summary>Effective visibility: neither this instance nor its definition hidden.</summary>
        public bool IsVisible { get { return visible != InheritableBoolean.False && (Definition == null || Definition == this || Definition.visible != InheritableBoolean.False); } set { Visible = value ? InheritableBoolean.True : InheritableBoolean.False; } }
        public bool IsEnabled { get { return enabled != InheritableBoolean.False && (Definition == null || Definition == this || Definition.enabled != InheritableBoolean.False); } set { Enabled = value ? InheritableBoolean.True : InheritableBoolean.False; } }
        public bool IsChecked
        {
            get
            {
                var d = Definition;
                if (isChecked != InheritableBoolean.Default || d == null || d == this) return isChecked == InheritableBoolean.True;
                return d.isChecked == InheritableBoolean.True;
            }
            set { Checked = value ? InheritableBoolean.True : InheritableBoolean.False; }
        }

        /// <summary>Value of a text box or combo box command.</summary>
        public object ControlValue
        {
            get
            {
                var d = Definition;
                if (d != null && d != this) return d.ControlValue;
                if (textBox != null) return textBox.Text;
                if (combo != null) return combo.SelectedIndex >= 0 ? combo.SelectedValue : combo.Text;
                return controlValue;
            }
            set
            {
                var d = Definition;
                if (d != null && d != this) { d.ControlValue = value; return; }
                controlValue = value;
                if (textBox != null) textBox.Text = Convert.ToString(value);
                else if (combo != null) { combo.SelectedValue = value; if (combo.SelectedIndex < 0 && combo.DropDownStyle != ComboBoxStyle.DropDownList) combo.Text = Convert.ToString(value); }
                else ControlValueChanged?.Invoke(this, new CommandEventArgs(this));
            }
        }

        Janus.Windows.EditControls.UIComboBox combo;
        TextBox textBox;
        /// <summary>The combo box a ComboBoxCommand shows (created on first use).</summary>
        public Janus.Windows.EditControls.UIComboBox GetUIComboBox()
        {
            if (combo == null)
            {
                var d = Definition;
                if (d != null && d != this) return d.GetUIComboBox();
                combo = new Janus.Windows.EditControls.UIComboBox();
                combo.SelectedIndexChanged += (s, e) => { controlValue = combo.SelectedValue; ControlValueChanged?.Invoke(this, new CommandEventArgs(this)); };
                combo.TextChanged += (s, e) => { if (combo.SelectedIndex < 0) ControlValueChanged?.Invoke(this, new CommandEventArgs(this)); };
            }
            return combo;
        }
        /// <summary>The text box a TextBoxCommand shows (created on first use).</summary>
        public TextBox GetTextBox()
        {
            if (textBox == null)
            {
                var d = Definition;
                if (d != null && d != this) return d.GetTextBox();
                textBox = new TextBox { Width = ControlWidth > 0 ? ControlWidth : 100 };
                textBox.TextChanged += (s, e) => { controlValue = textBox.Text; ControlValueChanged?.Invoke(this, new CommandEventArgs(this)); };
                textBox.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) PerformClick(); };
            }
            return textBox;
        }

        public event CommandEventHandler Click;
        public event CommandEventHandler ControlValueChanged;
        public event CommandEventHandler Popup;

        /// <summary>The manager that owns this command (through its bar, menu or parent command).</summary>
        public UICommandManager CommandManager
        {
            get
            {
                object o = owner;
                for (int depth = 0; o != null && depth < 20; depth++)
                {
                    if (o is UICommandManager m) return m;
                    if (o is UICommandBar b) return b.CommandManager;
                    if (o is UIContextMenu cm) return cm.CommandManager;
                    if (o is UICommand c) o = c.owner; else break;
                }
                return null;
            }
        }
        /// <summary>The manager's command with this key (this command itself when it's the definition).</summary>
        internal UICommand Definition
        {
            get
            {
                var m = CommandManager;
                if (m == null || key == null) return null;
                return m.Commands[key];
            }
        }
        internal UICommandCollection EffectiveCommands
        {
            get { var d = Definition; return Commands.Count > 0 || d == null || d == this ? Commands : d.Commands; }
        }

        /// <summary>The same as PerformClick (the name the form bases' callers use).</summary>
        public void InvokeOnClick() { PerformClick(); }

        /// <summary>Raises Click on this command (and its definition) and CommandClick on the bar, menu and manager.</summary>
        public void PerformClick()
        {
            var def = Definition ?? this;
            switch (CommandType)
            {
                case CommandType.Check: case CommandType.CheckBox: case CommandType.CheckBoxCommand: case CommandType.CheckButton: case CommandType.ToggleCommand:
                    def.Checked = def.IsChecked ? InheritableBoolean.False : InheritableBoolean.True;
                    if (def != this && isChecked != InheritableBoolean.Default) isChecked = def.Checked;
                    break;
                case CommandType.RadioButton: case CommandType.CheckButtonGroupItem:
                    def.Checked = InheritableBoolean.True;
                    break;
            }
            var e = new CommandEventArgs(def);
            if (def != this) Click?.Invoke(this, e);
            def.Click?.Invoke(def, e);
            object o = owner;
            while (o is UICommand pc) o = pc.owner;
            if (o is UICommandBar bar) bar.RaiseCommandClick(e);
            if (o is UIContextMenu menu) menu.RaiseCommandClick(e);
            CommandManager?.RaiseCommandClick(e);
        }

        internal void RaisePopup() { var def = Definition ?? this; Popup?.Invoke(this, new CommandEventArgs(def)); if (def != this) def.Popup?.Invoke(def, new CommandEventArgs(def)); }

        void RefreshAll()
        {
            Refresh();
            var m = CommandManager;
            if (m != null && m.Commands.Contains(this)) m.RefreshInstances(key);
        }
        internal void Refresh()
        {
            foreach (var i in items.ToArray()) UpdateItem(i);
        }
        internal void UpdateItem(ToolStripItem i)
        {
            i.Visible = IsVisible;
            i.Enabled = IsEnabled;
            if (i is ToolStripSeparator) return;
            var m = CommandManager;
            var style = CommandStyle;
            var owningBar = owner as UICommandBar;
            if (style == CommandStyle.Default && owningBar != null) style = owningBar.CommandsStyle;
            i.Text = Text;
            i.ToolTipText = ToolTipText;
            Image img = Image;
            if (img == null && Icon != null) { try { img = Icon.ToBitmap(); } catch (ArgumentException) { } }
            if (img == null && ImageIndex >= 0 && m?.ImageList != null && ImageIndex < m.ImageList.Images.Count) img = m.ImageList.Images[ImageIndex];
            i.Image = img;
            if (i is ToolStripButton || (i is ToolStripDropDownItem && owningBar != null && owningBar.CommandBarType != CommandBarType.Menu))
            {
                i.DisplayStyle = style == CommandStyle.Image && img != null ? ToolStripItemDisplayStyle.Image
                    : style == CommandStyle.Text || img == null ? ToolStripItemDisplayStyle.Text : ToolStripItemDisplayStyle.ImageAndText;
            }
            if (i is ToolStripButton b) { b.CheckOnClick = false; b.Checked = IsChecked; }
            if (i is ToolStripMenuItem mi) { mi.Checked = IsChecked; if (Shortcut != Shortcut.None) { try { mi.ShortcutKeys = (Keys)Shortcut; } catch (InvalidEnumArgumentException) { } } }
        }

        /// <summary>Creates the ToolStrip item that shows this command.</summary>
        internal ToolStripItem CreateItem(bool inMenu)
        {
            ToolStripItem item;
            switch (CommandType)
            {
                case CommandType.Separator: case CommandType.SeparatorItem:
                    item = new ToolStripSeparator(); break;
                case CommandType.Label:
                    item = new ToolStripLabel(); break;
                case CommandType.TextBox: case CommandType.TextBoxCommand:
                    item = new ToolStripControlHost(GetTextBox()); break;
                case CommandType.ComboBoxCommand:
                    var cbx = GetUIComboBox();
                    if (ControlWidth > 0) cbx.Width = ControlWidth;
                    item = new ToolStripControlHost(cbx); break;
                default:
                    var sub = EffectiveCommands;
                    if (sub.Count > 0 || CommandType == CommandType.Popup || CommandType == CommandType.Menu)
                    {
                        ToolStripDropDownItem dd = inMenu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
                        dd.DropDownOpening += (s, e) => { RaisePopup(); Populate(dd.DropDownItems, EffectiveCommands, true); };
                        Populate(dd.DropDownItems, sub, true);
                        item = dd;
                    }
                    else if (inMenu) item = new ToolStripMenuItem();
                    else item = new ToolStripButton();
                    item.Click += (s, e) => { if (!(item is ToolStripDropDownItem ddi && ddi.HasDropDownItems)) PerformClick(); };
                    break;
            }
            item.Tag = this;
            items.Add(item);
            item.Disposed += (s, e) => items.Remove(item);
            UpdateItem(item);
            return item;
        }

        internal static void Populate(ToolStripItemCollection target, UICommandCollection commands, bool inMenu)
        {
            foreach (ToolStripItem old in new ArrayList(target)) { if (old.Tag is UICommand oc) oc.items.Remove(old); }
            target.Clear();
            foreach (UICommand c in commands) target.Add(c.CreateItem(inMenu));
        }
        public override string ToString() { return Key; }
    }

    public class UICommandCollection : CollectionBase
    {
        readonly object owner;
        internal UICommandCollection(object owner) { this.owner = owner; }
        public UICommandCollection() { }
        public UICommand this[int index] { get { return (UICommand)List[index]; } }
        public UICommand this[string key]
        {
            get
            {
                foreach (UICommand c in List) if (string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)) return c;
                // A bar's link to a manager command holds the sub-commands of its definition.
                var link = owner as UICommand; var d = link?.Definition;
                if (d != null && d != link) return d.Commands[key];
                // The manager knows every command, also those added at run time under another
                // command (the screens' actions under their actions menu).
                if (owner is UICommandManager)
                    foreach (UICommand c in List) { var sub = c.Commands[key]; if (sub != null) return sub; }
                return null;
            }
        }
        public UICommand Add(UICommand c) { List.Add(c); return c; }
        public UICommand Add(string key) { return Add(new UICommand(key)); }
        public UICommand Add(string key, string text) { return Add(new UICommand(key, text)); }
        public void AddRange(UICommand[] cs) { foreach (var c in cs) Add(c); }
        public void Insert(int index, UICommand c) { List.Insert(index, c); }
        /// <summary>Adds a separator at the end.</summary>
        public UICommand AddSeparator() { return Add(new UICommand("Separator") { CommandType = CommandType.Separator }); }
        public void Remove(UICommand c) { List.Remove(c); }
        public void Remove(string key) { var c = this[key]; if (c != null) List.Remove(c); }
        public bool Contains(UICommand c) { return List.Contains(c); }
        public bool Contains(string key) { return this[key] != null; }
        public int IndexOf(UICommand c) { return List.IndexOf(c); }
        protected override void OnInsertComplete(int index, object value)
        {
            var c = (UICommand)value;
            if (owner != null && !(c.owner is UICommandManager)) c.owner = owner;
            Changed();
        }
        protected override void OnRemoveComplete(int index, object value) { Changed(); }
        protected override void OnClearComplete() { Changed(); }
        void Changed()
        {
            if (owner is UICommandBar b) b.RebuildItems();
        }
    }

    public class UICommandBarCollection : CollectionBase
    {
        readonly object owner;
        internal UICommandBarCollection(object owner) { this.owner = owner; }
        public UICommandBar this[int index] { get { return (UICommandBar)List[index]; } }
        public UICommandBar this[string key] { get { foreach (UICommandBar b in List) if (string.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase)) return b; return null; } }
        public UICommandBar Add(UICommandBar b) { List.Add(b); return b; }
        public void AddRange(UICommandBar[] bs) { foreach (var b in bs) Add(b); }
        public void Remove(UICommandBar b) { List.Remove(b); }
        public bool Contains(UICommandBar b) { return List.Contains(b); }
        public bool Contains(string key) { return this[key] != null; }
        protected override void OnInsertComplete(int index, object value)
        {
            var b = (UICommandBar)value;
            if (owner is UICommandManager m && b.CommandManager == null) b.CommandManager = m;
            if (owner is UIRebar r && b.Parent != r) r.Controls.Add(b);
        }
    }

    public class UIContextMenuCollection : CollectionBase
    {
        readonly UICommandManager owner;
        internal UIContextMenuCollection(UICommandManager owner) { this.owner = owner; }
        public UIContextMenu this[int index] { get { return (UIContextMenu)List[index]; } }
        public UIContextMenu this[string key] { get { foreach (UIContextMenu m in List) if (string.Equals(m.Key, key, StringComparison.OrdinalIgnoreCase)) return m; return null; } }
        public UIContextMenu Add(UIContextMenu m) { List.Add(m); return m; }
        public void AddRange(UIContextMenu[] ms) { foreach (var m in ms) Add(m); }
        public void Remove(UIContextMenu m) { List.Remove(m); }
        protected override void OnInsertComplete(int index, object value) { var m = (UIContextMenu)value; if (m.CommandManager == null) m.CommandManager = owner; }
    }

    /// <summary>Holds the commands, bars and context menus of a form.</summary>
    public class UICommandManager : Component, ISupportInitialize
    {
        public UICommandManager() { Commands = new UICommandCollection(this); CommandBars = new UICommandBarCollection(this); ContextMenus = new UIContextMenuCollection(this); }
        public UICommandManager(IContainer container) : this() { container?.Add(this); }
        public UICommandCollection Commands { get; private set; }
        public UICommandBarCollection CommandBars { get; private set; }
        public UIContextMenuCollection ContextMenus { get; private set; }
        public UICommandCategoryCollection Categories { get; } = new UICommandCategoryCollection();
        public Control ContainerControl { get; set; }
        public Guid Id { get; set; }
        public UIRebar TopRebar { get; set; }
        public UIRebar BottomRebar { get; set; }
        public UIRebar LeftRebar { get; set; }
        public UIRebar RightRebar { get; set; }
        public ImageList ImageList { get; set; }
        /// <summary>The images of commands shown large (kept; the bars show ImageList's).</summary>
        public ImageList LargeImageList { get; set; }
        public Size LargeImageSize { get; set; }
        /// <summary>
        /// In this stub AllowCustomize, ShowAddRemoveButton, ShowCustomizeButton and
        /// ShowQuickCustomizeMenu are only stored, and no customize dialog or quick customize menu
        /// is ever shown. The Janus command manager uses them to let the user add, remove and
        /// rearrange commands at run time.
        /// </summary>
        public InheritableBoolean AllowCustomize { get; set; }
        /// <summary>
        /// AllowMerge and KeepMergeSettings are only stored here, and the stub never merges the
        /// command bars of MDI child forms into the parent's. Janus merges them when AllowMerge
        /// allows it, and each command's MergeOrder decides where the merged commands go.
        /// </summary>
        public InheritableBoolean AllowMerge { get; set; }
        public InheritableBoolean LockCommandBars { get; set; }
        public bool KeepMergeSettings { get; set; }
        public InheritableBoolean ShowAddRemoveButton { get; set; }
        public InheritableBoolean ShowCustomizeButton { get; set; }
        public bool ShowShortcutInToolTips { get; set; }
        /// <summary>
        /// The stub keeps VisualStyle and never applies it, so bars and menus are drawn with the
        /// default ToolStrip renderer. Janus draws its bars in the chosen visual style.
        /// </summary>
        public VisualStyle VisualStyle { get; set; }
        public bool UseCompatibleTextRendering { get; set; }
        public bool ShowQuickCustomizeMenu { get; set; }
        public View View { get; set; }

        public event CommandEventHandler CommandClick;
        internal void RaiseCommandClick(CommandEventArgs e) { CommandClick?.Invoke(this, e); }

        /// <summary>Shows a context menu when the control is right-clicked.</summary>
        public void SetContextMenu(Control control, UIContextMenu menu)
        {
            if (control == null) return;
            if (menu == null) { control.ContextMenuStrip = null; return; }
            if (menu.CommandManager == null) menu.CommandManager = this;
            control.ContextMenuStrip = menu.GetStrip();
        }
        public UIContextMenu GetContextMenu(Control control)
        {
            foreach (UIContextMenu m in ContextMenus) if (control.ContextMenuStrip != null && control.ContextMenuStrip == m.strip) return m;
            return null;
        }

        internal void RefreshInstances(string key)
        {
            foreach (UICommandBar b in CommandBars) RefreshIn(b.Commands, key);
            foreach (UIContextMenu m in ContextMenus) RefreshIn(m.Commands, key);
            foreach (UICommand c in Commands) RefreshIn(c.Commands, key);
        }
        static void RefreshIn(UICommandCollection cs, string key)
        {
            foreach (UICommand c in cs) if (string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)) c.Refresh();
        }
        public void BeginInit() { }
        public void EndInit()
        {
            foreach (UICommandBar b in CommandBars) { if (b.CommandManager == null) b.CommandManager = this; b.RebuildItems(); }
        }
    }

    /// <summary>A menu bar or toolbar showing command instances.</summary>
    public class UICommandBar : ToolStrip, ISupportInitialize
    {
        UICommandManager manager;
        CommandBarType barType = CommandBarType.Toolbar;
        /// <summary>
        /// The grip is always hidden and LockCommandBar is only stored, so the user can never drag
        /// these bars. Janus bars can be moved and docked by the user unless they are locked.
        /// </summary>
        public UICommandBar() { Commands = new UICommandCollection(this); GripStyle = ToolStripGripStyle.Hidden; Dock = DockStyle.None; AutoSize = true; }
        public new UICommandCollection Commands { get; private set; }
        public string Key { get; set; }
        public UICommandManager CommandManager { get { return manager; } set { manager = value; if (value != null && !value.CommandBars.Contains(this)) value.CommandBars.Add(this); RebuildItems(); } }
        public int RowIndex { get; set; }
        public CommandStyle CommandsStyle { get; set; } = CommandStyle.Default;
        public CommandBarType CommandBarType { get { return barType; } set { barType = value; RebuildItems(); } }
        public InheritableBoolean AllowCustomize { get; set; }
        public InheritableBoolean AllowClose { get; set; }
        public InheritableBoolean AllowMerge { get; set; }
        public InheritableBoolean LockCommandBar { get; set; }
        public InheritableBoolean ShowAddRemoveButton { get; set; }
        public InheritableBoolean ShowCustomizeButton { get; set; }
        /// <summary>
        /// FloatingLocation, FloatingSize and Wrappable are only stored in this stub. Bars always
        /// stay in their rebar and are laid out one per row by RowIndex, never floating or
        /// wrapping. Janus command bars can also float as their own windows.
        /// </summary>
        public Point FloatingLocation { get; set; }
        public Size FloatingSize { get; set; }
        public bool Wrappable { get; set; }
        /// <summary>
        /// This VisualStyle is only stored, and the ToolStrip keeps its default look.
        /// </summary>
        public VisualStyle VisualStyle { get; set; }
        public InheritableBoolean ShowToolTips { get { return ShowItemToolTips ? InheritableBoolean.True : InheritableBoolean.False; } set { ShowItemToolTips = value != InheritableBoolean.False; } }
        public bool FullRow { get; set; }
        public event CommandEventHandler CommandClick;
        internal void RaiseCommandClick(CommandEventArgs e) { CommandClick?.Invoke(this, e); }

        bool initializing;
        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; RebuildItems(); }
        internal void RebuildItems()
        {
            if (initializing) return;
            SuspendLayout();
            UICommand.Populate(Items, Commands, barType == CommandBarType.Menu);
            ResumeLayout();
        }
    }

    /// <summary>A strip along a form edge holding command bars.</summary>
    public class UIRebar : Panel, ISupportInitialize
    {
        public UIRebar() { CommandBars = new UICommandBarCollection(this); AutoSize = true; AutoSizeMode = AutoSizeMode.GrowAndShrink; }
        public UICommandBarCollection CommandBars { get; private set; }
        public UICommandManager CommandManager { get; set; }
        public void BeginInit() { }
        public void EndInit() { PerformLayout(); }
        protected override void OnLayout(LayoutEventArgs levent)
        {
            bool vertical = Dock == DockStyle.Left || Dock == DockStyle.Right;
            int pos = 0;
            var bars = new List<Control>();
            foreach (Control c in Controls) if (c.Visible) bars.Add(c);
            bars.Sort((a, b) => ((a as UICommandBar)?.RowIndex ?? 0).CompareTo((b as UICommandBar)?.RowIndex ?? 0));
            foreach (var c in bars)
            {
                if (vertical) { c.Location = new Point(pos, 0); pos += c.Width; }
                else { c.Location = new Point(0, pos); c.Width = Math.Max(c.PreferredSize.Width, Width); pos += c.Height; }
            }
            base.OnLayout(levent);
        }
    }

    /// <summary>A context menu of command instances, shown on demand or when a control is right-clicked.</summary>
    public class UIContextMenu : Component, ISupportInitialize
    {
        internal ContextMenuStrip strip;
        UICommandManager manager;
        public UIContextMenu() { Commands = new UICommandCollection(this); }
        public UIContextMenu(IContainer container) : this() { container?.Add(this); }
        public UIContextMenu(string key) : this() { Key = key; }
        /// <summary>The look of the menu's entries (their font is that of the menu shown).</summary>
        public UIContextMenuPopupSettings PopupSettings { get; } = new UIContextMenuPopupSettings();
        public InheritableBoolean UseThemes { get; set; }
        public View View { get; set; }
        public UICommandCollection Commands { get; private set; }
        public string Key { get; set; }
        public UICommandManager CommandManager { get { return manager; } set { manager = value; if (value != null && !value.ContextMenus.List().Contains(this)) value.ContextMenus.Add(this); } }
        public Control SourceControl { get; private set; }
        public ImageList ImageList { get; set; }
        public bool ShowShortcutInToolTips { get; set; }
        /// <summary>
        /// The menu's VisualStyle is only stored here, and its ImageList is not read when items are
        /// built. Item images come only from the manager's ImageList, through UICommand.UpdateItem.
        /// </summary>
        public VisualStyle VisualStyle { get; set; }
        public event CommandEventHandler CommandClick;
        public event CancelEventHandler Popup;
        public event EventHandler Closed;
        internal void RaiseCommandClick(CommandEventArgs e) { CommandClick?.Invoke(this, e); }

        internal ContextMenuStrip GetStrip()
        {
            if (strip == null)
            {
                strip = new ContextMenuStrip();
                strip.Opening += (s, e) =>
                {
                    SourceControl = strip.SourceControl;
                    var ce = new CancelEventArgs();
                    Popup?.Invoke(this, ce);
                    if (ce.Cancel) { e.Cancel = true; return; }
                    UICommand.Populate(strip.Items, Commands, true);
                    if (PopupSettings.StateStyles.FormatStyle.Font != null) strip.Font = PopupSettings.StateStyles.FormatStyle.Font;
                    if (strip.Items.Count == 0) e.Cancel = true;
                };
                strip.Closed += (s, e) => Closed?.Invoke(this, EventArgs.Empty);
            }
            return strip;
        }
        /// <summary>Shows the menu at the mouse position.</summary>
        public void Show() { var f = Form.ActiveForm; Show(f, f == null ? Cursor.Position : f.PointToClient(Cursor.Position)); }
        public void Show(Control control) { Show(control, control == null ? Cursor.Position : control.PointToClient(Cursor.Position)); }
        public void Show(Control control, Point location)
        {
            var s = GetStrip();
            if (control == null) s.Show(location); else s.Show(control, location);
        }
        public void Close() { strip?.Close(); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>The look of a context menu's entries.</summary>
    public class UIContextMenuPopupSettings
    {
        public UIStateStyles StateStyles { get; } = new UIStateStyles();
    }

    internal static class CollectionExtensions
    {
        public static IList List(this CollectionBase c) { return new ArrayList(c); }
    }
}
