/*
 * Keeps one provider per window class in a static map. SetScaling stores the factor in
 * App.ScaleFactor for the converters. The first call wraps the window content in a
 * LayoutTransformControl; later calls only replace its transform.
 */
using System;
using System.Collections.Generic;
using Avalonia.Controls;
using Avalonia.Media;

namespace AllaNia.Scaling
{
    /// <summary>
    /// Scales a window's content to a layout made for 1920x1030; one provider per window type.
    /// </summary>
    public class ScalingProvider
    {
        private static readonly Dictionary<Type, ScalingProvider> _providers = new Dictionary<Type, ScalingProvider>();

        private readonly ScalableWindow _window;

        private ScalingProvider(ScalableWindow window)
        {
            _window = window;
        }

        public static void Register(ScalableWindow window)
        {
            // A later window of the same class replaces the earlier provider, so GetInstance
            // returns the newest window's one.
            _providers[window.GetType()] = new ScalingProvider(window);
        }

        public static ScalingProvider GetInstance<T>() where T : ScalableWindow
        {
            // Looks up the exact runtime type, so a subclass of T does not match. If no window of
            // T has registered, the lookup throws KeyNotFoundException.
            return _providers[typeof(T)];
        }

        public void SetScaling(double scale)
        {
            App.ScaleFactor = scale;

            if (_window.Content is LayoutTransformControl transformControl)
            {
                transformControl.LayoutTransform = new ScaleTransform(scale, scale);
            }
            else if (_window.Content is Control content)
            {
                // Detached first because a control can have only one parent. Content that is not a
                // Control is left unscaled.
                _window.Content = null;
                _window.Content = new LayoutTransformControl
                {
                    LayoutTransform = new ScaleTransform(scale, scale),
                    Child = content
                };
            }
        }
    }
}
