/*
 * Shows Material icon names as single Unicode characters in a TextBlock. Class handlers set Text
 * whenever Kind changes and set FontSize to 80% of the height whenever Height changes. An icon
 * sized in markup therefore scales its glyph. Null or unlisted names show a bullet.
 * MaterialIconExt builds such an icon from markup with equal width and height.
 */
using System.Collections.Generic;
using Avalonia;
using Avalonia.Controls;
using Avalonia.Layout;
using Avalonia.Markup.Xaml;
using Avalonia.Media;

namespace AllaNia.Controls
{
    /// <summary>
    /// Shows an icon by its Material icon name as a text symbol (the Material icon package is not
    /// served for Avalonia 11).
    /// </summary>
    public class MaterialIcon : TextBlock
    {
        /// <summary>
        /// A styled property, so Kind can come from styles and bindings; each change to it updates
        /// Text.
        /// </summary>
        public static readonly StyledProperty<string> KindProperty =
            AvaloniaProperty.Register<MaterialIcon, string>(nameof(Kind));

        /// <summary>
        /// Keys match exactly and case-sensitively under the default comparer. Several names share
        /// one symbol.
        /// </summary>
        private static readonly Dictionary<string, string> _symbols = new Dictionary<string, string>
        {
            ["Close"] = "✕", ["1548"] = "✕", ["Plus"] = "+", ["PlusCircleMultiple"] = "⊕",
            ["ChevronLeft"] = "‹", ["ChevronRight"] = "›", ["ArrowRight"] = "→", ["ArrowRightBold"] = "➜",
            ["ArrowRightCircle"] = "➜", ["SquareOutline"] = "□", ["CheckboxBlankOutline"] = "□",
            ["RectangleOutline"] = "▭", ["BorderNoneVariant"] = "□", ["BorderAll"] = "⊞", ["TableBorders"] = "⊞",
            ["Grid"] = "#", ["Checkerboard"] = "▦", ["DotsGrid"] = "⁘", ["CubeOutline"] = "⬡", ["Cube"] = "⬢",
            ["Music"] = "♪", ["Key"] = "⚷", ["Eye"] = "◉", ["Dialpad"] = "⠿", ["Calculator"] = "▦",
            ["Backspace"] = "⌫", ["ViewHeadline"] = "≡", ["TextLong"] = "≡", ["TextBox"] = "▤",
            ["TextBoxOutline"] = "▤", ["ReorderHorizontal"] = "☰", ["FormatLineSpacing"] = "☰",
            ["TimerSand"] = "⧗", ["ClockOutline"] = "◷", ["School"] = "⌂", ["NotePlus"] = "✚",
            ["NotePlusOutline"] = "✚", ["NoteMultipleOutline"] = "❐", ["NoteEditOutline"] = "✎",
            ["LayersPlus"] = "✚", ["HelpCircleOutline"] = "?", ["HelpBox"] = "?", ["Draw"] = "✎",
            ["CompareHorizontal"] = "⇆", ["CheckboxMultipleBlankCircleOutline"] = "○",
            ["BookOpenVariant"] = "▯", ["CircleHalfFull"] = "◐", ["EraserVariant"] = "⌫", ["VectorLine"] = "╱",
            ["3731"] = "⚒", ["3769"] = "✚"
        };

        /// <summary>
        /// Registered once for every instance. Height 30 gives FontSize 24. Changing only Width
        /// leaves the font size as it was.
        /// </summary>
        static MaterialIcon()
        {
            KindProperty.Changed.AddClassHandler<MaterialIcon>((icon, e) => icon.Text = Symbol(icon.Kind));
            HeightProperty.Changed.AddClassHandler<MaterialIcon>((icon, e) => icon.FontSize = icon.Height * 0.8);
        }

        public MaterialIcon()
        {
            TextAlignment = TextAlignment.Center;
            VerticalAlignment = VerticalAlignment.Center;
        }

        public string Kind
        {
            get => GetValue(KindProperty);
            set => SetValue(KindProperty, value);
        }

        private static string Symbol(string kind)
        {
            // The null check is needed because TryGetValue throws on a null key, and Kind starts
            // out null.
            return kind != null && _symbols.TryGetValue(kind, out var symbol) ? symbol : "•";
        }
    }

    /// <summary>
    /// Markup form of MaterialIcon: {MaterialIconExt Size=30, Kind=...}.
    /// </summary>
    public class MaterialIconExt : MarkupExtension
    {
        public string Kind { get; set; }
        public double Size { get; set; }

        public override object ProvideValue(System.IServiceProvider serviceProvider)
        {
            // Size sets both dimensions, so Size=30 gives a 30x30 icon with FontSize 24.
            return new MaterialIcon { Kind = Kind, Width = Size, Height = Size };
        }
    }
}
