/*
 * Static fields hold one shared drag state, so only one drag is tracked at a time.
 */
using System.Windows;

namespace AllaNia.Core.Models
{
    public struct MoveClass
    {
        public static bool moving = false;
        public static Point ImageFirstPosition;
        public static Point MouseFirstPositon;
    }
}
