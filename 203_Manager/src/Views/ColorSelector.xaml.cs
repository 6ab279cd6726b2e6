/*
 * A user control that holds a nullable ARGB integer colour. The colour is chosen through the
 * Windows Forms ColorDialog or cleared to null. The change callback shows the value as a decimal
 * number in the inner text box and paints the box's background in that colour. The static GetColor
 * and SetColor accessors convert the value to and from a decimal string.
 */
using System.CodeDom.Compiler;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Forms;
using System.Windows.Markup;

namespace Manager.Views
{
    public partial class ColorSelector : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// Registered in the static constructor with OnColorChanged, so every change, whether from
        /// the buttons, a binding or SetColor, updates the text box.
        /// </summary>
        private static readonly DependencyProperty ColorProperty;
        
        public ColorSelector()
        {
            this.InitializeComponent();
        }

        private void SelectButton_Click(object sender, RoutedEventArgs e)
        {
            ColorDialog dlg = new ColorDialog();
            if (dlg.ShowDialog() == DialogResult.OK)
            {
                // ToArgb puts alpha in the top byte, so opaque colours come out as negative
                // integers.
                Color = dlg.Color.ToArgb();
            }
        }

        private void ClearButton_Click(object sender, RoutedEventArgs e)
        {
            Color = null;
        }

        public int? Color
        {
            get { return (int?)GetValue(ColorProperty); }
            set { SetValue(ColorProperty, value); }
        }

        static ColorSelector()
        {
            ColorProperty = DependencyProperty.Register("Color", typeof(int?), typeof(ColorSelector), new FrameworkPropertyMetadata(OnColorChanged));
        }

        public static string GetColor(DependencyObject obj)
        {
            int? color = (int?)obj.GetValue(ColorProperty);
            return color == null ? null : color.Value.ToString();
        }

        public static void SetColor(DependencyObject obj, string value)
        {
            // A null string clears the colour. Any other value must parse as an int in the current
            // culture, or int.Parse throws.
            obj.SetValue(ColorProperty, value == null ? (int?)null : int.Parse(value));
        }

        private static void OnColorChanged(DependencyObject sender, DependencyPropertyChangedEventArgs e)
        {
            ColorSelector owner = (ColorSelector)sender;

            // The text box shows the same integer that its background is painted from.
            if (owner.Color != null)
            {
                owner.InternalTextBox.Text = owner.Color.ToString();
                owner.InternalTextBox.Background = new SolidColorBrush(GetColorFromInt(owner.Color.Value));
            }
            else
            {
                owner.InternalTextBox.Text = null;
                owner.InternalTextBox.Background = Brushes.Transparent;
            }

        }

        private static System.Windows.Media.Color GetColorFromInt(int color)
        {
            // Each shift is cut to its low eight bits by the byte cast, so 0xFF102030 gives A
            // 0xFF, R 0x10, G 0x20 and B 0x30.
            byte A = (byte)(color >> 24);
            byte R = (byte)(color >> 16);
            byte G = (byte)(color >> 8);
            byte B = (byte)(color);

            return System.Windows.Media.Color.FromArgb(A, R, G, B);
        }
    }
}
