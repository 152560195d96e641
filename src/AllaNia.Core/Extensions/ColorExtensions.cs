/*
 * Wraps a colour in a new solid brush for WPF brush properties.
 */
using System.Windows.Media;

namespace AllaNia.Core.Extensions
{
    public static class ColorExtensions
    {
        public static SolidColorBrush ToBrush(this Color color)
        {
            return new SolidColorBrush(color);
        }
    }
}
