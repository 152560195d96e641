/*
 * Handler type with the same single-colour signature as ColorSelected.
 */
using System.Windows.Media;

namespace AllaNia.Core.Events
{
    public delegate void ColorSelectedEventHandler(Color selectedColor);
}
