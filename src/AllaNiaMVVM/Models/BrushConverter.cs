using Avalonia.Media;

namespace AllaNia.Models
{
    /// <summary>
    /// AppSettingsModel casts the parsed colours to Brush; Avalonia 11's BrushConverter gives
    /// immutable brushes that are not Brush, so the models take this one, which gives
    /// SolidColorBrush. It can go once AppSettingsModel builds its brushes as SolidColorBrush.
    /// </summary>
    public class BrushConverter
    {
        public object ConvertFromString(string text)
        {
            return new SolidColorBrush(Color.Parse(text));
        }
    }
}
