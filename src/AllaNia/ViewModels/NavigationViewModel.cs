/*
 * Each navigate method builds a new tool window with a fresh view model, so every call opens
 * another independent window with its own state. Show attaches it to the desktop main window when
 * there is one.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Controls.ApplicationLifetimes;
using AllaNia.ViewModels.UserControls;
using AllaNia.Views.UserControls;

namespace AllaNia.ViewModels
{
    /// <summary>
    /// Opens the tool windows over the main window.
    /// </summary>
    public class NavigationViewModel : ViewModelBase
    {
        public void NavigateToCalculator()
        {
            Show(new Calculator { DataContext = new CalculatorViewModel() });
        }

        public void NavigateToTimer()
        {
            Show(new TimerControl { DataContext = new TimerControlViewModel() });
        }

        private static void Show(Window window)
        {
            // Outside a classic desktop lifetime, or before a main window is set, the window opens
            // without an owner.
            var owner = (Application.Current?.ApplicationLifetime as IClassicDesktopStyleApplicationLifetime)?.MainWindow;
            if (owner != null)
                window.Show(owner);
            else
                window.Show();
        }
    }
}
