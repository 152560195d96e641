/*
 * Callback that passes one Avalonia Color; it has the same shape as the ColorSelected delegate.
 */
using Avalonia.Media;

namespace AllaNia.Events
{
    public delegate void ColorSelectedEventHandler(Color selectedColor);
}
