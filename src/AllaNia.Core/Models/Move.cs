using System.Windows;
using System.Windows.Controls;

namespace AllaNia.Core.Models
{
    /// <summary>
    /// The image being dragged on the board. The fields are static, so one drag at a time.
    /// </summary>
    public struct Move
    {
        public static bool IsMoving;
        public static Point ImageFirstPosition;
        public static Point MouseFirstPosition;
        public static Image ImageControl;
    }
}
