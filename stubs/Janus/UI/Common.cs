// Stands in for the shared appearance types of the Janus UI controls (Janus.Windows.UI): format styles and
// state styles that designers and code set on tabs, panels, status bars and bars. Colours and fonts set here are
// applied where a control paints text or background; the rest is kept.
using System.Drawing;

namespace Janus.Windows.UI
{
    public class UIFormatStyle
    {
        public Color BackColor { get; set; } = Color.Empty;
        public Color BackColorGradient { get; set; } = Color.Empty;
        public Color ForeColor { get; set; } = Color.Empty;
        public Color BorderColor { get; set; } = Color.Empty;
        public Font Font { get; set; }
        public TriState FontBold { get; set; } = TriState.Default;
        public TriState FontItalic { get; set; } = TriState.Default;
        public TriState FontUnderline { get; set; } = TriState.Default;
        public TriState FontStrikeout { get; set; } = TriState.Default;
        public float FontSize { get; set; }
        public string FontName { get; set; }
        public AlphaMode BackColorAlphaMode { get; set; }
        public BackgroundGradientMode BackgroundGradientMode { get; set; }
        public Image BackgroundImage { get; set; }

        /// <summary>Font from a base font and this style's font settings.</summary>
        public Font ResolveFont(Font baseFont)
        {
            Font f = Font ?? baseFont;
            if (f == null) return null;
            FontStyle st = f.Style;
            if (FontBold == TriState.True) st |= FontStyle.Bold; else if (FontBold == TriState.False) st &= ~FontStyle.Bold;
            if (FontItalic == TriState.True) st |= FontStyle.Italic; else if (FontItalic == TriState.False) st &= ~FontStyle.Italic;
            if (FontUnderline == TriState.True) st |= FontStyle.Underline; else if (FontUnderline == TriState.False) st &= ~FontStyle.Underline;
            if (FontStrikeout == TriState.True) st |= FontStyle.Strikeout; else if (FontStrikeout == TriState.False) st &= ~FontStyle.Strikeout;
            float size = FontSize > 0 ? FontSize : f.Size;
            if (st == f.Style && size == f.Size) return f;
            return new Font(f.FontFamily, size, st);
        }
    }

    public class UIStateStyles
    {
        public UIFormatStyle FormatStyle { get; } = new UIFormatStyle();
        public UIFormatStyle SelectedFormatStyle { get; } = new UIFormatStyle();
        public UIFormatStyle HotFormatStyle { get; } = new UIFormatStyle();
        public UIFormatStyle PressedFormatStyle { get; } = new UIFormatStyle();
        public UIFormatStyle DisabledFormatStyle { get; } = new UIFormatStyle();
    }
}
