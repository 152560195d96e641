using System;
using Avalonia;
using Avalonia.Controls.ApplicationLifetimes;
using Avalonia.Threading;
using AllaNia.Models.Settings;
using AllaNia.Views;

namespace AllaNia.Helper
{
    /// <summary>
    /// Shows an error that reached the UI thread in the program's message box, and the program
    /// goes on.
    /// </summary>
    public static class ErrorHelper
    {
        public static void OnUnhandledException(object sender, DispatcherUnhandledExceptionEventArgs e)
        {
            var owner = (Application.Current?.ApplicationLifetime as IClassicDesktopStyleApplicationLifetime)?.MainWindow;
            MessageBox.Show(owner, e.Exception.Message, "Hata", e.Exception.GetType().Name, MessageBoxButton.Ok);
            e.Handled = true;
        }
    }
}
