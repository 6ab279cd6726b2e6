// Stands in for the Janus edit controls of Janus.Windows.EditControls (group box, button, check box, radio button,
// combo box with value items, progress bar, colour button) on their WinForms counterparts, with the members this
// program's designers and code use; look-and-feel values are kept.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.UI;

namespace Janus.Windows.EditControls
{
    public class UIGroupBox : GroupBox, ISupportInitialize
    {
        public UIGroupBox() { }
        /// <summary>
        /// VisualStyle, BackgroundStyle, UseThemes and FrameColor are only stored here, so the
        /// WinForms GroupBox draws its standard frame, unlike Janus, which draws the box in the
        /// chosen style and frame colour.
        /// </summary>
        public VisualStyle VisualStyle { get; set; }
        public BackgroundStyle BackgroundStyle { get; set; }
        public bool UseThemes { get; set; }
        public Color FrameColor { get; set; }
        public Image Image { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class UIButton : Button
    {
        Icon icon;
        public UIButton() { }
        public VisualStyle VisualStyle { get; set; }
        public bool UseThemes { get; set; }
        public ButtonStyle ButtonStyle { get; set; }
        public Icon Icon { get { return icon; } set { icon = value; if (value != null) { try { Image = value.ToBitmap(); } catch (ArgumentException) { } } } }
        /// <summary>
        /// ImageSize and the image alignments are only stored: the WinForms button draws the Image
        /// at its own size and by its own ImageAlign, unlike Janus, which sizes and places the
        /// image by these values.
        /// </summary>
        public Size ImageSize { get; set; }
        public ImageHorizontalAlignment ImageHorizontalAlignment { get; set; }
        public ImageVerticalAlignment ImageVerticalAlignment { get; set; }
        public ImageHorizontalAlignment ImageAlignment { get; set; }
        public bool WordWrap { get; set; }
        public bool ShowFocusRectangle { get; set; }
        /// <summary>Where the text stands in the button's height (kept).</summary>
        public TextAlignment TextVerticalAlignment { get; set; }
        /// <summary>The menu of a drop-down button: pressing the button shows it below the button.</summary>
        public Janus.Windows.UI.CommandBars.UIContextMenu DropDownContextMenu { get; set; }
        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (DropDownContextMenu != null && ButtonStyle == ButtonStyle.DropDown) DropDownContextMenu.Show(this, new Point(0, Height));
        }
        public UIStateStyles StateStyles { get; } = new UIStateStyles();
        /// <summary>The look of the button while it is the active (default) one; kept.</summary>
        public Janus.Windows.UI.UIFormatStyle ActiveFormatStyle { get; } = new Janus.Windows.UI.UIFormatStyle();
        ToolTip toolTip;
        /// <summary>The text shown when the mouse rests on the button.</summary>
        public string ToolTipText
        {
            get { return toolTip == null ? string.Empty : toolTip.GetToolTip(this); }
            set { if (toolTip == null) toolTip = new ToolTip(); toolTip.SetToolTip(this, value); }
        }
    }

    /// <summary>A check box whose bound value maps to configurable checked/unchecked/indeterminate values.</summary>
    public class UICheckBox : CheckBox
    {
        public UICheckBox() { }
        Icon icon;
        /// <summary>The icon a button-like check box shows (its Image).</summary>
        public Icon Icon { get { return icon; } set { icon = value; if (value != null) { try { Image = value.ToBitmap(); } catch (ArgumentException) { } } } }
        ToolTip toolTip;
        /// <summary>The text shown when the mouse rests on the check box.</summary>
        public string ToolTipText
        {
            get { return toolTip == null ? string.Empty : toolTip.GetToolTip(this); }
            set { if (toolTip == null) toolTip = new ToolTip(); toolTip.SetToolTip(this, value); }
        }
        public VisualStyle VisualStyle { get; set; }
        public bool UseThemes { get; set; }
        public object CheckedValue { get; set; } = true;
        public object UncheckedValue { get; set; } = false;
        public object IndeterminatedValue { get; set; } = DBNull.Value;
        /// <summary>Where the text stands in the control's height (kept).</summary>
        public TextAlignment TextVerticalAlignment { get; set; }
        /// <summary>Where the text stands in the control's width (near, centred, far): WinForms' TextAlign.</summary>
        public TextAlignment TextAlignment
        {
            get { return TextAlign == ContentAlignment.MiddleRight ? TextAlignment.Far : TextAlign == ContentAlignment.MiddleCenter ? TextAlignment.Center : TextAlignment.Near; }
            set { TextAlign = value == TextAlignment.Far ? ContentAlignment.MiddleRight : value == TextAlignment.Center ? ContentAlignment.MiddleCenter : ContentAlignment.MiddleLeft; }
        }
        /// <summary>Where the image stands in the control's width (near, centred, far): WinForms' ImageAlign.</summary>
        public ImageHorizontalAlignment ImageAlignment
        {
            get { return ImageAlign == ContentAlignment.MiddleRight ? ImageHorizontalAlignment.Far : ImageAlign == ContentAlignment.MiddleCenter ? ImageHorizontalAlignment.Center : ImageHorizontalAlignment.Near; }
            set { ImageAlign = value == ImageHorizontalAlignment.Far ? ContentAlignment.MiddleRight : value == ImageHorizontalAlignment.Center ? ContentAlignment.MiddleCenter : ContentAlignment.MiddleLeft; }
        }
        public object BindableValue
        {
            get { return CheckState == CheckState.Checked ? CheckedValue : CheckState == CheckState.Indeterminate ? IndeterminatedValue : UncheckedValue; }
            set
            {
                if (Equals(value, CheckedValue) || (value is bool b && b && Equals(CheckedValue, true))) CheckState = CheckState.Checked;
                else if (value == null || value is DBNull) CheckState = ThreeState ? CheckState.Indeterminate : CheckState.Unchecked;
                else if (CheckedValue != null && !(value is bool) && Equals(Convert.ToString(value), Convert.ToString(CheckedValue))) CheckState = CheckState.Checked;
                else if (value is bool bb) CheckState = bb ? CheckState.Checked : CheckState.Unchecked;
                else CheckState = CheckState.Unchecked;
            }
        }
        protected override void OnCheckStateChanged(EventArgs e) { base.OnCheckStateChanged(e); BindableValueChanged?.Invoke(this, e); }
        public event EventHandler BindableValueChanged;
    }

    public class UIRadioButton : RadioButton
    {
        public UIRadioButton() { }
        /// <summary>The checked state as a bindable object.</summary>
        public object BindableValue { get { return Checked; } set { Checked = value != null && !(value is DBNull) && Convert.ToBoolean(value); } }
        public VisualStyle VisualStyle { get; set; }
        public bool UseThemes { get; set; }
    }

    /// <summary>An item of a UIComboBox: a text and a value.</summary>
    public class UIComboBoxItem
    {
        public UIComboBoxItem() { }
        public UIComboBoxItem(string text) { Text = text; Value = text; }
        public UIComboBoxItem(string text, object value) { Text = text; Value = value; }
        public string Text { get; set; }
        public object Value { get; set; }
        public object Tag { get; set; }
        public int ImageIndex { get; set; } = -1;
        public override string ToString() { return Text; }
    }

    public class UIComboBoxItemCollection : IEnumerable
    {
        readonly ComboBox.ObjectCollection items;
        internal UIComboBoxItemCollection(ComboBox.ObjectCollection items) { this.items = items; }
        public int Count { get { return items.Count; } }
        public UIComboBoxItem this[int index] { get { return items[index] as UIComboBoxItem ?? new UIComboBoxItem(Convert.ToString(items[index]), items[index]); } }
        public UIComboBoxItem Add(UIComboBoxItem item) { items.Add(item); return item; }
        public UIComboBoxItem Add(string text) { return Add(new UIComboBoxItem(text)); }
        public UIComboBoxItem Add(string text, object value) { return Add(new UIComboBoxItem(text, value)); }
        public void AddRange(UIComboBoxItem[] its) { foreach (var i in its) items.Add(i); }
        public void Clear() { items.Clear(); }
        public void Remove(UIComboBoxItem item) { items.Remove(item); }
        public void RemoveAt(int index) { items.RemoveAt(index); }
        public int IndexOf(UIComboBoxItem item) { return items.IndexOf(item); }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    /// <summary>A combo box of text/value items (or bound data) whose SelectedValue is the item's value.</summary>
    public class UIComboBox : ComboBox, ISupportInitialize
    {
        public UIComboBox() { Items = new UIComboBoxItemCollection(base.Items); }
        public new UIComboBoxItemCollection Items { get; private set; }
        public VisualStyle VisualStyle { get; set; }
        public bool UseThemes { get; set; }
        public bool SelectInDataSource { get; set; }
        public ComboStyle ComboStyle
        {
            get { return DropDownStyle == ComboBoxStyle.DropDownList ? ComboStyle.DropDownList : ComboStyle.DropDown; }
            set { DropDownStyle = value == ComboStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown; }
        }
        public new object SelectedValue
        {
            get
            {
                if (DataSource != null) return base.SelectedValue;
                return SelectedItem is UIComboBoxItem i ? i.Value : SelectedItem;
            }
            set
            {
                if (DataSource != null) { base.SelectedValue = value; return; }
                for (int i = 0; i < base.Items.Count; i++)
                {
                    object v = base.Items[i] is UIComboBoxItem it ? it.Value : base.Items[i];
                    if (Equals(v, value) || (v != null && value != null && Convert.ToString(v) == Convert.ToString(value))) { SelectedIndex = i; return; }
                }
                SelectedIndex = -1;
            }
        }
        public object Value { get { return SelectedValue; } set { SelectedValue = value; } }
        /// <summary>True when the text typed matches no item.</summary>
        public bool NotInList { get { if (SelectedIndex >= 0) return false; foreach (object o in base.Items) if (string.Equals(Convert.ToString(o), Text, StringComparison.CurrentCultureIgnoreCase)) return false; return Text.Length > 0; } }
        public event EventHandler SelectedItemChanged;
        protected override void OnSelectedIndexChanged(EventArgs e) { base.OnSelectedIndexChanged(e); SelectedItemChanged?.Invoke(this, e); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class UIProgressBar : ProgressBar
    {
        bool showPercentage;
        public UIProgressBar() { }
        /// <summary>
        /// Setting ShowPercentage only repaints the bar. The WinForms ProgressBar draws no text, so
        /// no percentage ever appears, unlike Janus, which writes the percentage on the bar.
        /// </summary>
        public bool ShowPercentage { get { return showPercentage; } set { showPercentage = value; Invalidate(); } }
        // The progress bar takes the UI library's styles (023's FrmProcesoCopia sets Office2007).
        public Janus.Windows.UI.VisualStyle VisualStyle { get; set; }
    }

    /// <summary>The colour picker of a UIColorButton.</summary>
    public class UIColorPicker : Control
    {
        public Color AutomaticColor { get; set; }
        public string AutomaticButtonText { get; set; }
        public new System.Windows.Forms.BorderStyle BorderStyle { get; set; }
    }

    /// <summary>A button that lets the user pick a colour (ColorDialog) and keeps it in SelectedColor.</summary>
    public class UIColorButton : Button
    {
        Color selected = Color.Empty;
        public UIColorButton() { }
        public UIColorPicker ColorPicker { get; } = new UIColorPicker();
        public Color SelectedColor { get { return selected; } set { selected = value; Invalidate(); SelectedColorChanged?.Invoke(this, EventArgs.Empty); } }
        public VisualStyle VisualStyle { get; set; }
        public bool WordWrap { get; set; }
        public Size ImageSize { get; set; }
        public ImageHorizontalAlignment ImageHorizontalAlignment { get; set; }
        public event EventHandler SelectedColorChanged;
        /// <summary>
        /// A click opens the standard ColorDialog in this stub, unlike Janus, which drops its
        /// colour picker down below the button. AutomaticButtonText and the picker's BorderStyle
        /// are kept but shown nowhere.
        /// </summary>
        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            using (var d = new ColorDialog { Color = selected.IsEmpty ? ColorPicker.AutomaticColor : selected })
                if (d.ShowDialog(FindForm()) == DialogResult.OK) SelectedColor = d.Color;
        }
        protected override void OnPaint(PaintEventArgs pe)
        {
            base.OnPaint(pe);
            var c = selected.IsEmpty ? ColorPicker.AutomaticColor : selected;
            if (c.IsEmpty) return;
            using (var b = new SolidBrush(c)) pe.Graphics.FillRectangle(b, new Rectangle(4, Height - 8, Width - 8, 4));
        }
    }
}
