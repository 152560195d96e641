/*
 * Ignores the bound value and returns the number in ConverterParameter times App.ScaleFactor. For
 * example, parameter "40" with scale 0.5 gives 20.
 */
using System;
using System.Globalization;
using Avalonia.Data.Converters;

namespace AllaNia.Converters
{
    /// <summary>
    /// The size given as parameter, scaled by App.ScaleFactor.
    /// </summary>
    public class ScaledSizeConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            // Invariant culture makes "12.5" parse the same in every locale. A missing parameter
            // throws.
            return double.Parse(parameter.ToString(), CultureInfo.InvariantCulture) * App.ScaleFactor;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
