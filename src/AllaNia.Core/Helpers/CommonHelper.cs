using System.Collections.Generic;
using System.Windows;
using System.Windows.Media;

namespace AllaNia.Core.Helpers
{
    public static partial class CommonHelper
    {
        /// <summary>
        /// Every descendant of parent in the visual tree that is a T, depth first.
        /// </summary>
        public static IEnumerable<T> FindVisualChildren<T>(this DependencyObject parent) where T : DependencyObject
        {
            if (parent == null)
                yield break;
            for (var i = 0; i < VisualTreeHelper.GetChildrenCount(parent); i++)
            {
                var child = VisualTreeHelper.GetChild(parent, i);
                if (child is T found)
                    yield return found;
                foreach (var grandChild in FindVisualChildren<T>(child))
                    yield return grandChild;
            }
        }
    }
}
