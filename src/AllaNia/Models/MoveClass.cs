/*
 * All state is held in static fields shared program-wide, so instances of the struct carry
 * nothing: a moving flag that starts false and two starting Points.
 */
using Avalonia;

namespace AllaNia.Models
{
    public struct MoveClass
    {
        public static bool moving = false;
        public static Point ImageFirstPosition;
        public static Point MouseFirstPositon;
    }
}
