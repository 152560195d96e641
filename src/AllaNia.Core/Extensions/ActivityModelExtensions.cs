using System.Windows.Media;
using AllaNia.Models;

namespace AllaNia.Core.Extensions
{
    public static class ActivityModelExtensions
    {
        extension(ActivityModel activity)
        {
            /// <summary>
            /// HeaderColorHex as a colour; the activity header is transparent without one.
            /// </summary>
            public Color HeaderColor
            {
                get
                {
                    return string.IsNullOrEmpty(activity.HeaderColorHex)
                        ? Colors.Transparent
                        : (Color)ColorConverter.ConvertFromString(activity.HeaderColorHex);
                }
            }
        }
    }
}
