using System;
using System.Windows;
using System.Windows.Threading;
using AllaNia.Core.UserControls;

namespace AllaNia.Core.Services
{
    /// <summary>
    /// The message windows and the dispatcher of CommonService.
    /// </summary>
    public static partial class CommonService
    {
        public static MessageBoxResult ShowMessage(string message, string title = "", string messageCode = "",
            MessageBoxButton button = MessageBoxButton.OK, MessageBoxImage icon = MessageBoxImage.None)
        {
            var window = new Message(message, title, messageCode, button, icon, MessageBoxResult.None);
            window.ShowDialog();
            return window.MessageResult;
        }

        public static MessageBoxResult ShowMessage(string message, string title, MessageBoxButton button, MessageBoxImage icon)
        {
            return ShowMessage(message, title, "", button, icon);
        }

        public static MessageBoxResult ShowError(string message, string title, string messageCode = "",
            MessageBoxButton button = MessageBoxButton.OK, MessageBoxImage icon = MessageBoxImage.Hand)
        {
            return ShowMessage(message, title, messageCode, button, icon);
        }

        /// <summary>
        /// Lets the dispatcher handle what is queued so far, such as a loading screen's first paint.
        /// </summary>
        public static void DoEvents()
        {
            Application.Current?.Dispatcher.Invoke(DispatcherPriority.Background, new Action(delegate { }));
        }
    }
}
