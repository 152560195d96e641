using System;
using System.Globalization;
using Avalonia.Data.Converters;

namespace AllaNia.Converters
{
    /// <summary>
    /// True when the screen mode is the one named by the parameter.
    /// </summary>
    public class ToolsVisibilityConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return value?.ToString() == parameter?.ToString();
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
