// Stands in for the Janus edit controls (Janus.Windows.GridEX.EditControls): a text box with an optional button
// (EditBox), a numeric box (NumericEditBox), up-down boxes and a combo bound to a list (MultiColumnCombo). Each is a
// WinForms user control around a TextBox or ComboBox that forwards the inner control's keys, focus and text changes
// as its own events. Written from the members this program's controls and screens use.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace Janus.Windows.GridEX.EditControls
{
    /// <summary>Base of the text-editing controls: an inner TextBox and an optional button at the right.</summary>
    [DefaultEvent("TextChanged")]
    public class EditBase : UserControl, ISupportInitialize
    {
        internal readonly TextBox tb;
        readonly Button button;
        /// <summary>The inner text box (the screens clear it through TextBox.Clear()).</summary>
        public TextBox TextBox { get { return tb; } }
        EditButtonStyle buttonStyle = EditButtonStyle.NoButton;
        Color disabledBackColor = SystemColors.Control;
        Color backColor = SystemColors.Window;

        public EditBase()
        {
            tb = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D, Dock = DockStyle.Fill };
            button = new Button { Dock = DockStyle.Right, Width = 20, Visible = false, Text = "...", FlatStyle = FlatStyle.System, TabStop = false };
            Controls.Add(tb);
            Controls.Add(button);
            tb.BringToFront();
            Size = new Size(100, 20);
            tb.TextChanged += (s, e) => OnTextChanged(e);
            tb.KeyDown += (s, e) => OnKeyDown(e);
            tb.KeyUp += (s, e) => OnKeyUp(e);
            tb.KeyPress += (s, e) => OnKeyPress(e);
            tb.GotFocus += (s, e) => OnGotFocus(e);
            tb.LostFocus += (s, e) => OnLostFocus(e);
            tb.Click += (s, e) => OnClick(e);
            tb.DoubleClick += (s, e) => OnDoubleClick(e);
            tb.MouseDown += (s, e) => OnMouseDown(e);
            tb.MouseUp += (s, e) => OnMouseUp(e);
            button.Click += (s, e) => { OnButtonClick(EventArgs.Empty); };
        }

        public override string Text { get { return tb.Text; } set { tb.Text = value ?? ""; } }
        public bool ReadOnly { get { return tb.ReadOnly; } set { tb.ReadOnly = value; button.Enabled = !value; } }
        public int MaxLength { get { return tb.MaxLength; } set { tb.MaxLength = value <= 0 ? 32767 : value; } }
        public char PasswordChar { get { return tb.PasswordChar; } set { tb.PasswordChar = value; } }
        public bool Multiline { get { return tb.Multiline; } set { tb.Multiline = value; } }
        public bool AcceptsReturn { get { return tb.AcceptsReturn; } set { tb.AcceptsReturn = value; } }
        public bool AcceptsTab { get { return tb.AcceptsTab; } set { tb.AcceptsTab = value; } }
        public System.Windows.Forms.ScrollBars ScrollBars { get { return tb.ScrollBars; } set { tb.ScrollBars = value; } }
        public bool WordWrap { get { return tb.WordWrap; } set { tb.WordWrap = value; } }
        public System.Windows.Forms.CharacterCasing CharacterCasing { get { return tb.CharacterCasing; } set { tb.CharacterCasing = value; } }
        public bool HideSelection { get { return tb.HideSelection; } set { tb.HideSelection = value; } }
        public int SelectionStart { get { return tb.SelectionStart; } set { tb.SelectionStart = value; } }
        public int SelectionLength { get { return tb.SelectionLength; } set { tb.SelectionLength = value; } }
        public string SelectedText { get { return tb.SelectedText; } set { tb.SelectedText = value; } }
        public int TextLength { get { return tb.TextLength; } }
        public void SelectAll() { tb.SelectAll(); }
        public void Select(int start, int length) { tb.Select(start, length); }
        public void Clear() { tb.Clear(); }
        public void Copy() { tb.Copy(); }
        public void Paste() { tb.Paste(); }
        public void Cut() { tb.Cut(); }
        public void Undo() { tb.Undo(); }
        public TextAlignment TextAlignment
        {
            get { return tb.TextAlign == HorizontalAlignment.Right ? TextAlignment.Far : tb.TextAlign == HorizontalAlignment.Center ? TextAlignment.Center : TextAlignment.Near; }
            set { tb.TextAlign = value == TextAlignment.Far ? HorizontalAlignment.Right : value == TextAlignment.Center ? HorizontalAlignment.Center : HorizontalAlignment.Left; }
        }
        public new Janus.Windows.GridEX.BorderStyle BorderStyle
        {
            get { return borderStyle; }
            set { borderStyle = value; tb.BorderStyle = value == Janus.Windows.GridEX.BorderStyle.None ? System.Windows.Forms.BorderStyle.None : value == Janus.Windows.GridEX.BorderStyle.Flat || value == Janus.Windows.GridEX.BorderStyle.FixedSingle ? System.Windows.Forms.BorderStyle.FixedSingle : System.Windows.Forms.BorderStyle.Fixed3D; }
        }
        Janus.Windows.GridEX.BorderStyle borderStyle = Janus.Windows.GridEX.BorderStyle.Default;
        /// <summary>
        /// FlatBorderColor, DisabledForeColor, VisualStyle, UseThemes and ButtonImageSize are only
        /// stored in this stub and nothing reads them, so they change nothing in how the box is
        /// drawn, unlike Janus, where they affect the control's appearance.
        /// </summary>
        public Color FlatBorderColor { get; set; }
        public Color DisabledBackColor { get { return disabledBackColor; } set { disabledBackColor = value; ApplyBackColor(); } }
        public Color DisabledForeColor { get; set; }
        public override Color BackColor { get { return backColor; } set { backColor = value; ApplyBackColor(); } }
        public override Color ForeColor { get { return base.ForeColor; } set { base.ForeColor = value; tb.ForeColor = value; } }
        public override Font Font { get { return base.Font; } set { base.Font = value; tb.Font = value; } }
        public VisualStyle VisualStyle { get; set; }
        public ControlStyle ControlStyle { get; } = new ControlStyle();
        public bool UseThemes { get; set; }

        public EditButtonStyle ButtonStyle
        {
            get { return buttonStyle; }
            set { buttonStyle = value; button.Visible = value != EditButtonStyle.NoButton; button.Text = value == EditButtonStyle.Combo ? "v" : "..."; }
        }
        public string ButtonText { get { return button.Text; } set { button.Text = value; } }
        public Image ButtonImage { get { return button.Image; } set { button.Image = value; if (value != null) button.Text = ""; } }
        public Size ButtonImageSize { get; set; }
        public Font ButtonFont { get { return button.Font; } set { if (value != null) button.Font = value; } }
        public event EventHandler ButtonClick;
        protected virtual void OnButtonClick(EventArgs e) { ButtonClick?.Invoke(this, e); }

        void ApplyBackColor() { tb.BackColor = Enabled ? backColor : disabledBackColor; }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); ApplyBackColor(); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); if (!tb.Focused) tb.Focus(); }
        public new bool Focused { get { return ContainsFocus; } }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class EditBox : EditBase
    {
        public EditBox() { }
    }

    /// <summary>A text box for numbers: Value is the parsed number (DBNull or zero when empty, by NullBehavior).</summary>
    public class NumericEditBox : EditBase
    {
        object lastValue = DBNull.Value;   // the box starts empty: clearing it again raises no ValueChanged
        bool settingText;
        public NumericEditBox() { TextAlignment = TextAlignment.Far; tb.Leave += (s, e) => Reformat(); }
        public NumericEditValueType ValueType { get; set; } = NumericEditValueType.Double;
        public NumericEditFormatMask FormatMask { get; set; } = NumericEditFormatMask.General;
        public string FormatString { get; set; }
        public int DecimalDigits { get; set; } = -1;
        public NumericEditNullBehavior NullBehavior { get; set; } = NumericEditNullBehavior.AllowDBNull;
        public object MinValue { get; set; }
        public object MaxValue { get; set; }
        public event EventHandler ValueChanged;
        protected virtual void OnValueChanged(EventArgs e) { ValueChanged?.Invoke(this, e); }

        public object Value
        {
            get { return Parse(tb.Text); }
            set { settingText = true; try { tb.Text = Format(value); } finally { settingText = false; } CheckValueChanged(); }
        }
        public object BindableValue { get { return Value; } set { Value = value; } }

        object NullValue
        {
            get
            {
                switch (NullBehavior)
                {
                    case NumericEditNullBehavior.AllowDBNull: case NumericEditNullBehavior.DBNull: case NumericEditNullBehavior.SetToDBNull: case NumericEditNullBehavior.SetDBNullValue: return DBNull.Value;
                    case NumericEditNullBehavior.AllowNull: case NumericEditNullBehavior.Null: case NumericEditNullBehavior.ValueIsNull: case NumericEditNullBehavior.KeepNull: case NumericEditNullBehavior.StrictNull: return null;
                    case NumericEditNullBehavior.EmptyString: case NumericEditNullBehavior.Empty: case NumericEditNullBehavior.UseEmptyStringForNull: return "";
                }
                return ConvertNumber(0m);
            }
        }
        object Parse(string s)
        {
            if (string.IsNullOrWhiteSpace(s)) return NullValue;
            decimal d;
            if (!decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, out d)) return NullValue;
            return ConvertNumber(d);
        }
        object ConvertNumber(decimal d)
        {
            switch (ValueType)
            {
                case NumericEditValueType.Int32: case NumericEditValueType.Integer: return (int)Math.Round(d);
                case NumericEditValueType.Int64: return (long)Math.Round(d);
                case NumericEditValueType.UByte: return (byte)Math.Round(d);
                case NumericEditValueType.SByte: return (sbyte)Math.Round(d);
                case NumericEditValueType.Double: return (double)d;
                default: return d;
            }
        }
        string Format(object v)
        {
            if (v == null || v is DBNull || (v is string str && str.Length == 0)) return "";
            decimal d;
            try { d = Convert.ToDecimal(v, CultureInfo.CurrentCulture); } catch (FormatException) { return Convert.ToString(v); } catch (InvalidCastException) { return Convert.ToString(v); }
            if (!string.IsNullOrEmpty(FormatString)) return d.ToString(FormatString, CultureInfo.CurrentCulture);
            switch (FormatMask)
            {
                case NumericEditFormatMask.Currency: case NumericEditFormatMask.ListCurrencyFormat: return d.ToString("C", CultureInfo.CurrentCulture);
                case NumericEditFormatMask.Number: case NumericEditFormatMask.Standard: return d.ToString(DecimalDigits >= 0 ? "N" + DecimalDigits : "N", CultureInfo.CurrentCulture);
            }
            return DecimalDigits >= 0 ? d.ToString("F" + DecimalDigits, CultureInfo.CurrentCulture) : d.ToString(CultureInfo.CurrentCulture);
        }
        void Reformat() { var v = Value; settingText = true; try { tb.Text = Format(v); } finally { settingText = false; } }
        void CheckValueChanged()
        {
            var v = Value;
            if (Equals(v, lastValue)) return;
            lastValue = v;
            OnValueChanged(EventArgs.Empty);
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); if (!settingText) CheckValueChanged(); }
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || char.IsControl(e.KeyChar) || char.IsDigit(e.KeyChar)) return;
            var nf = CultureInfo.CurrentCulture.NumberFormat;
            string k = e.KeyChar.ToString();
            if (k == nf.NumberDecimalSeparator || k == nf.NegativeSign || k == nf.NumberGroupSeparator || k == nf.CurrencySymbol) return;
            if (e.KeyChar == '.' || e.KeyChar == ',') { e.KeyChar = nf.NumberDecimalSeparator[0]; return; }
            e.Handled = true;
        }
    }

    /// <summary>An up-down box over a list of values shown by text.</summary>
    public class ValueListUpDown : EditBase
    {
        int index = -1;
        /// <summary>
        /// This stub draws no spin buttons: only the Up and Down keys step through the list, and
        /// UpDownStyle is stored but unused, unlike the Janus up-down controls, which show up-down
        /// buttons.
        /// </summary>
        public ValueListUpDown() { tb.ReadOnly = true; tb.KeyDown += (s, e) => { if (e.KeyCode == Keys.Up) Step(-1); else if (e.KeyCode == Keys.Down) Step(1); }; }
        public GridEXValueListItemCollection ValueList { get; } = new GridEXValueListItemCollection();
        public UpDownStyle UpDownStyle { get; set; }
        public object Value
        {
            get { return index >= 0 && index < ValueList.Count ? ValueList[index].Value : null; }
            set { index = -1; for (int i = 0; i < ValueList.Count; i++) if (DataHelper.ValuesEqual(ValueList[i].Value, value)) index = i; Show(); }
        }
        public event EventHandler ValueChanged;
        void Step(int d) { if (ValueList.Count == 0) return; index = Math.Max(0, Math.Min(ValueList.Count - 1, index + d)); Show(); ValueChanged?.Invoke(this, EventArgs.Empty); }
        void Show() { tb.Text = index >= 0 && index < ValueList.Count ? ValueList[index].Text : ""; }
    }

    /// <summary>An up-down box for whole numbers.</summary>
    public class IntegerUpDown : EditBase
    {
        /// <summary>
        /// As in ValueListUpDown, only the arrow keys change the value in this stub, since it has
        /// no buttons to click.
        /// </summary>
        public IntegerUpDown() { TextAlignment = TextAlignment.Far; tb.KeyDown += (s, e) => { if (e.KeyCode == Keys.Up) Value = Value + 1; else if (e.KeyCode == Keys.Down) Value = Value - 1; }; }
        public int Minimum { get; set; } = int.MinValue;
        public int Maximum { get; set; } = int.MaxValue;
        public UpDownStyle UpDownStyle { get; set; }
        public int Value
        {
            get { int v; return int.TryParse(tb.Text, NumberStyles.Integer, CultureInfo.CurrentCulture, out v) ? v : 0; }
            set { int v = Math.Max(Minimum, Math.Min(Maximum, value)); tb.Text = v.ToString(CultureInfo.CurrentCulture); ValueChanged?.Invoke(this, EventArgs.Empty); }
        }
        public event EventHandler ValueChanged;
    }

    /// <summary>Base of the combos: an inner ComboBox bound to a list.</summary>
    [DefaultEvent("ValueChanged")]
    public class ComboBase : UserControl, ISupportInitialize
    {
        internal readonly ComboBox cb;
        object dataSource; string dataMember;
        bool readOnly;
        Color backColor = SystemColors.Window, disabledBackColor = SystemColors.Control;
        object lastValue = DBNull.Value;   // no value yet: binding an empty list raises no ValueChanged
        public ComboBase()
        {
            cb = new ComboBox { Dock = DockStyle.Fill, DropDownStyle = ComboBoxStyle.DropDown, FormattingEnabled = true };
            Controls.Add(cb);
            Size = new Size(121, 21);
            cb.SelectedIndexChanged += (s, e) => { OnSelectedIndexChanged(e); CheckValueChanged(); };
            cb.TextChanged += (s, e) => OnTextChanged(e);
            cb.KeyDown += (s, e) => OnKeyDown(e);
            cb.KeyUp += (s, e) => OnKeyUp(e);
            cb.KeyPress += (s, e) => { if (readOnly) e.Handled = true; OnKeyPress(e); };
            cb.GotFocus += (s, e) => OnGotFocus(e);
            cb.LostFocus += (s, e) => OnLostFocus(e);
            cb.DropDown += (s, e) => { if (readOnly) return; OnDropDown(e); };
            cb.DropDownClosed += (s, e) => OnDropDownHide(new DropDownHideEventArgs(cb.SelectedIndex >= 0));
            cb.Click += (s, e) => OnClick(e);
        }
        public object DataSource { get { return dataSource; } set { dataSource = value; Bind(); } }
        public string DataMember { get { return dataMember; } set { dataMember = value; Bind(); } }
        public string DisplayMember { get { return displayMember; } set { displayMember = value; Bind(); } }
        string displayMember, valueMember;
        public string ValueMember { get { return valueMember; } set { valueMember = value; Bind(); } }
        public void SetDataBinding(object dataSource, string dataMember) { this.dataSource = dataSource; this.dataMember = dataMember; Bind(); }
        /// <summary>The number of characters the combo's text holds (0: nothing chosen or typed).</summary>
        public int TextLength { get { return cb.Text.Length; } }

        bool binding;
        // The Janus combo keeps its value while its list is sorted; the inner combo would follow the list's position.
        IBindingList boundList;
        void Bind()
        {
            object v = Value;
            IList list = DataHelper.GetList(dataSource, dataMember);
            // The inner list selects its first item and then none while it is rebound; those passing
            // states are no change of the value, which is only checked once the binding is done.
            binding = true;
            try
            {
                if (boundList != null) { boundList.ListChanged -= BoundListResetting; boundList.ListChanged -= BoundListReset; }
                boundList = list as IBindingList;
                if (boundList != null) boundList.ListChanged += BoundListResetting;
                cb.DataSource = null;
                if (list == null) return;
                if (!string.IsNullOrEmpty(displayMember)) cb.DisplayMember = displayMember;
                if (!string.IsNullOrEmpty(valueMember)) cb.ValueMember = valueMember;
                cb.BindingContext = new BindingContext();
                cb.DataSource = list;
                if (!string.IsNullOrEmpty(displayMember)) cb.DisplayMember = displayMember;
                if (!string.IsNullOrEmpty(valueMember)) cb.ValueMember = valueMember;
                if (boundList != null) boundList.ListChanged += BoundListReset;
                cb.SelectedIndex = -1;
                binding = false;
                if (v != null && !(v is DBNull)) Value = v;
            }
            catch (ArgumentException) { }
            finally { binding = false; }
            CheckValueChanged();
        }

        // Heard before and after the inner combo takes a reset of its list: what it selects meanwhile is no change.
        bool resetting;
        void BoundListResetting(object sender, ListChangedEventArgs e) { if (e.ListChangedType == ListChangedType.Reset && !binding) resetting = true; }
        void BoundListReset(object sender, ListChangedEventArgs e)
        {
            if (!resetting) return;
            resetting = false;
            if (!(lastValue == null || lastValue is DBNull)) Value = lastValue; else { cb.SelectedIndex = -1; CheckValueChanged(); }
        }

        // A value set on a combo with no data source that its list doesn't hold is kept as it was set (as the
        // Janus combo keeps its Value), while the box shows it as text; typing other text drops it. A combo
        // bound to a list keeps giving Nothing for such a value, as above.
        object looseValue;
        /// <summary>
        /// The value (ValueMember) of the selected item; Nothing when none is selected, as Janus gives
        /// it (the screens compare an unset combo with a value, "cbo.Value <> 2", before they fill it).
        /// </summary>
        public object Value
        {
            get
            {
                if (cb.SelectedIndex < 0 && looseValue != null && cb.DataSource == null && cb.Text == Convert.ToString(looseValue)) return looseValue;
                if (cb.SelectedIndex < 0) return cb.DataSource == null && cb.DropDownStyle != ComboBoxStyle.DropDownList && cb.Text.Length > 0 ? cb.Text : null;
                if (string.IsNullOrEmpty(cb.ValueMember)) return cb.SelectedItem;
                return cb.SelectedValue ?? DBNull.Value;
            }
            set
            {
                looseValue = null;
                // A list-bound WinForms combo moves back to its first item on the first -1, so it is set twice.
                if (value == null || value is DBNull) { cb.SelectedIndex = -1; cb.SelectedIndex = -1; if (cb.DropDownStyle != ComboBoxStyle.DropDownList) cb.Text = ""; CheckValueChanged(); return; }
                int found = -1;
                for (int i = 0; i < cb.Items.Count; i++)
                {
                    object iv = string.IsNullOrEmpty(cb.ValueMember) ? cb.Items[i] : TypeDescriptor.GetProperties(cb.Items[i]).Find(cb.ValueMember, true)?.GetValue(cb.Items[i]);
                    if (DataHelper.ValuesEqual(iv, value)) { found = i; break; }
                }
                cb.SelectedIndex = found;
                if (found < 0 && cb.DropDownStyle != ComboBoxStyle.DropDownList) { cb.Text = Convert.ToString(value); looseValue = value; }
                CheckValueChanged();
            }
        }
        public object BindableValue { get { return Value; } set { Value = value; } }
        public int SelectedIndex { get { return cb.SelectedIndex; } set { if (value < cb.Items.Count) cb.SelectedIndex = value; } }
        public object SelectedItem { get { return cb.SelectedItem; } set { cb.SelectedItem = value; } }
        public override string Text { get { return cb.Text; } set { cb.Text = value ?? ""; } }
        public bool ReadOnly { get { return readOnly; } set { readOnly = value; } }
        public ComboStyle ComboStyle { get { return cb.DropDownStyle == ComboBoxStyle.DropDownList ? ComboStyle.DropDownList : ComboStyle.DropDown; } set { cb.DropDownStyle = value == ComboStyle.DropDownList || value == ComboStyle.List ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown; } }
        /// <summary>
        /// AutoComplete, TextAlignment, BorderStyle and FlatBorderColor are only stored here and
        /// never passed to the inner ComboBox, so typed text is not completed from the list and the
        /// box keeps its default alignment and border, unlike Janus, which applies them.
        /// </summary>
        public bool AutoComplete { get; set; } = true;
        public TextAlignment TextAlignment { get; set; }
        public new Janus.Windows.GridEX.BorderStyle BorderStyle { get; set; }
        public Color FlatBorderColor { get; set; }
        public Color DisabledBackColor { get { return disabledBackColor; } set { disabledBackColor = value; cb.BackColor = Enabled ? backColor : value; } }
        public override Color BackColor { get { return backColor; } set { backColor = value; cb.BackColor = Enabled ? value : disabledBackColor; } }
        public override Font Font { get { return base.Font; } set { base.Font = value; cb.Font = value; } }
        public VisualStyle VisualStyle { get; set; }
        public ControlStyle ControlStyle { get; } = new ControlStyle();
        public int MaxLength { get { return cb.MaxLength; } set { cb.MaxLength = value; } }
        public bool DroppedDown { get { return cb.DroppedDown; } set { cb.DroppedDown = value; } }
        public int DropDownWidth { get { return cb.DropDownWidth; } set { if (value > 0) cb.DropDownWidth = value; } }
        public int Count { get { return cb.Items.Count; } }
        /// <summary>Text typed that matches no item of the list.</summary>
        public bool NotInList { get { return cb.SelectedIndex < 0 && cb.Text.Length > 0 && cb.FindStringExact(cb.Text) < 0; } }
        public void SelectAll() { cb.SelectAll(); }
        public string SelectedText { get { return cb.SelectedText; } set { cb.SelectedText = value; } }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); cb.BackColor = Enabled ? backColor : disabledBackColor; }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); if (!cb.Focused) cb.Focus(); }

        public event EventHandler ValueChanged;
        public event EventHandler SelectedIndexChanged;
        public event EventHandler DropDown;
        public event DropDownHideEventHandler DropDownHide;
        protected virtual void OnValueChanged(EventArgs e) { ValueChanged?.Invoke(this, e); }
        protected virtual void OnSelectedIndexChanged(EventArgs e) { SelectedIndexChanged?.Invoke(this, e); }
        protected virtual void OnDropDown(EventArgs e) { DropDown?.Invoke(this, e); }
        protected virtual void OnDropDownHide(DropDownHideEventArgs e) { DropDownHide?.Invoke(this, e); }
        void CheckValueChanged()
        {
            if (binding || resetting) return;
            object v = Value;
            // Nothing and DBNull are both "no value": going from one to the other is no change.
            bool empty = v == null || v is DBNull, wasEmpty = lastValue == null || lastValue is DBNull;
            if (empty && wasEmpty) return;
            if (!empty && !wasEmpty && DataHelper.ValuesEqual(v, lastValue)) return;
            lastValue = v;
            OnValueChanged(EventArgs.Empty);
        }
        public void BeginInit() { }
        public void EndInit() { Bind(); }
    }

    /// <summary>A combo whose list comes from bound data; the drop-down's layout is kept.</summary>
    public class MultiColumnCombo : ComboBase
    {
        public MultiColumnCombo() { }
        public GridEXLayout DesignTimeLayout { get; set; }
        /// <summary>
        /// The drop-down shown is the inner ComboBox, with one column of DisplayMember text.
        /// DropDownList, its Columns and DesignTimeLayout are kept for callers to set, but nothing
        /// here draws from them, unlike Janus's MultiColumnCombo, whose drop-down is a grid with
        /// several columns.
        /// </summary>
        public GridEXDropDown DropDownList { get; } = new GridEXDropDown();
        public GridEXColumnCollection Columns { get { return DropDownList.Columns; } }
        public void RetrieveStructure() { DropDownList.SetDataBinding(DataSource, DataMember); DropDownList.RetrieveStructure(); }
    }
}
