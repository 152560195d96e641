/*
 * Helpers the Avalonia tests use to open the main window and feed it mouse input on the headless
 * platform. The static constructor adds class handlers on Window's opened and closed events, so
 * _windows holds the windows opened and not yet closed, and Windows exposes them for finding
 * message boxes and tool windows. OpenMainWindow closes those windows, gives App a new
 * ToolContextViewModel and shows a 1280 by 1024 MainWindow as the Lifetime's main window. Click
 * and Drag turn control coordinates into window points, send mouse events there, then call Settle
 * so queued work and layout are done before the test reads anything.
 */
using System;
using System.Linq;
using Avalonia;
using Avalonia.Controls;
using Avalonia.Controls.ApplicationLifetimes;
using Avalonia.Headless;
using Avalonia.Input;
using Avalonia.LogicalTree;
using Avalonia.Threading;
using Avalonia.VisualTree;
using AllaNia.ViewModels;
using AllaNia.Views;

namespace AllaNia.Avalonia.Tests
{
    /// <summary>
    /// Opens the program's main window and clicks in it the way a user does.
    /// </summary>
    public static class Ui
    {
        /// <summary>
        /// The same lifetime object is given to App by TestAppBuilder, so setting its MainWindow
        /// here makes the new window the program's main window.
        /// </summary>
        public static readonly ClassicDesktopStyleApplicationLifetime Lifetime = new ClassicDesktopStyleApplicationLifetime();

        private static readonly System.Collections.Generic.List<Window> _windows = new System.Collections.Generic.List<Window>();

        static Ui()
        {
            Window.WindowOpenedEvent.AddClassHandler(typeof(Window), (sender, e) => _windows.Add((Window)sender));
            Window.WindowClosedEvent.AddClassHandler(typeof(Window), (sender, e) => _windows.Remove((Window)sender));
        }

        /// <summary>
        /// The windows open in the test.
        /// </summary>
        public static System.Collections.Generic.IReadOnlyList<Window> Windows => _windows;

        public static MainWindow OpenMainWindow()
        {
            // The list is copied because each Close raises the closed event, whose handler removes
            // that window from _windows.
            foreach (var open in _windows.ToList())
                open.Close();
            App.ToolContext = new ToolContextViewModel();
            var window = new MainWindow { DataContext = App.ToolContext, Width = 1280, Height = 1024 };
            Lifetime.MainWindow = window;
            window.Show();
            Settle();
            return window;
        }

        public static void Settle()
        {
            // Dispatcher jobs and a render tick are run three times, so work queued by a job or by
            // layout in one round still runs in a later one.
            for (var i = 0; i < 3; i++)
            {
                Dispatcher.UIThread.RunJobs();
                AvaloniaHeadlessPlatform.ForceRenderTimerTick();
            }
        }

        /// <summary>
        /// The visible control of type T whose text, or that of a TextBlock or icon in it, is the
        /// one given.
        /// </summary>
        public static T Find<T>(Visual root, Func<T, bool> match) where T : Control
        {
            // First throws InvalidOperationException when no visible control matches, which fails
            // the calling test at the lookup.
            return root.GetVisualDescendants().OfType<T>().First(c => c.IsEffectivelyVisible && match(c));
        }

        public static Button Button(Visual root, string text)
        {
            // A button matches when its content is the text or when any TextBlock inside it shows
            // that text, so buttons with an icon and a label are found by their label.
            return Find<Button>(root, b => (b.Content as string) == text ||
                b.GetVisualDescendants().OfType<TextBlock>().Any(t => t.Text == text));
        }

        public static void Click(TopLevel window, Control control)
        {
            // The control's centre is turned into window coordinates; Value throws when
            // TranslatePoint gives null, as it does for a control not in the window's visual tree.
            var point = control.TranslatePoint(new Point(control.Bounds.Width / 2, control.Bounds.Height / 2), window).Value;
            window.MouseDown(point, MouseButton.Left);
            window.MouseUp(point, MouseButton.Left);
            Settle();
        }

        public static void Drag(TopLevel window, Control control, params Point[] points)
        {
            // Points are in the control's coordinates: the button goes down at the first, moves
            // with the left button held to each of the rest, and comes up at the last, so three
            // points give one down, two moves and one up.
            var start = control.TranslatePoint(points[0], window).Value;
            window.MouseDown(start, MouseButton.Left);
            foreach (var p in points.Skip(1))
                window.MouseMove(control.TranslatePoint(p, window).Value, RawInputModifiers.LeftMouseButton);
            window.MouseUp(control.TranslatePoint(points[^1], window).Value, MouseButton.Left);
            Settle();
        }
    }
}
