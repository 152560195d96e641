/*
 * Starts the application. It loads the XAML, creates the one shared ToolContextViewModel, and
 * routes UI-thread dispatcher exceptions to ErrorHelper. On a classic desktop lifetime it then
 * shows MainWindow bound to that view model.
 */
using Avalonia;
using Avalonia.Controls.ApplicationLifetimes;
using Avalonia.Markup.Xaml;
using Avalonia.Threading;
using AllaNia.Helper;
using AllaNia.ViewModels;
using AllaNia.Views;

namespace AllaNia
{
    public class App : Application
    {
        /// <summary>
        /// The root view model every view binds to.
        /// </summary>
        public static ToolContextViewModel ToolContext { get; set; }

        /// <summary>
        /// The window's scale against the 1920x1030 layout, set by ScalingProvider.
        /// </summary>
        public static double ScaleFactor { get; set; } = 1;

        public override void Initialize()
        {
            AvaloniaXamlLoader.Load(this);
        }

        public override void OnFrameworkInitializationCompleted()
        {
            // Created before the window, so bindings and code reading App.ToolContext, such as
            // ZoomControl.CenterZoom, find it set.
            ToolContext = new ToolContextViewModel();
            Dispatcher.UIThread.UnhandledException += ErrorHelper.OnUnhandledException;

            // Other lifetimes get no main window here.
            if (ApplicationLifetime is IClassicDesktopStyleApplicationLifetime desktop)
            {
                desktop.MainWindow = new MainWindow
                {
                    DataContext = ToolContext
                };
            }

            base.OnFrameworkInitializationCompleted();
        }
    }
}
