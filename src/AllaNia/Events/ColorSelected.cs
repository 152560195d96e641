/*
 * Callback that passes one Avalonia Color; it has the same shape as ColorSelectedEventHandler.
 */
using Avalonia.Media;

namespace AllaNia.Events
{
    public delegate void ColorSelected(Color selectedColor);
}
