/*
 * Plain public fields grouping a flag, a starting Point, two offsets and a UserControl, with no
 * behaviour.
 */
using Avalonia;
using Avalonia.Controls;

namespace AllaNia.Models
{
    public class DragClass
    {
        public bool Moving;
        public Point MouseFirstPosition;
        public double ObjectLeft0;
        public double ObjectTop0;
        public UserControl DraggedObject;
    }
}
