/*
 * Callback that receives a chosen colour as its single argument.
 */
using System.Windows.Media;

namespace AllaNia.Core.Events
{
    public delegate void ColorSelected(Color selectedColor);
}
