/*
 * Shows a message box with a text, an error code and Turkish button captions chosen from a
 * MessageBoxButton value, and returns a task that completes with the chosen result when the window
 * closes. Each button's click handler stores its result in a captured local and closes the window;
 * the Closed handler then completes the task with that local.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Styling;
using Avalonia.Layout;
using AllaNia.Models.Settings;

using System.Threading.Tasks;
using Avalonia.Controls.Primitives;
using Avalonia;

namespace AllaNia.Views
{
    public class MessageBox : Window
    {
        public MessageBox()
        {
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }

        public static Task<MessageBoxResult> Show(Window? parent, string text, string title, string errorCode, Models.Settings.MessageBoxButton buttons)
        {
            // Closing the window without clicking a button leaves this Ok value as the result.
            MessageBoxResult res = MessageBoxResult.Ok;

            var msgbox = new MessageBox
            {
                Title = title,
            };

            // These names must match the XAML, which the constructor has already loaded.
            msgbox.FindControl<TextBlock>("Text").Text = text;
            msgbox.FindControl<TextBlock>("ErrorText").Text = errorCode;
            var buttonPanel = msgbox.FindControl<StackPanel>("Buttons");

            void AddButton(string caption, MessageBoxResult r, bool isDefault)
            {
                var button = new Button
                {
                    Content = caption
                };

                void Click(object? sender, Avalonia.Interactivity.RoutedEventArgs e)
                {
                    res = r;
                    msgbox.Close();
                }

                button.Click += Click;

                // IsCancel makes the Escape key click this button, so Escape yields Cancel.
                if (r == MessageBoxResult.Cancel)
                {
                    button.IsCancel = true;
                }

                if (isDefault)
                {
                    button.IsDefault = true;
                }

                buttonPanel.Children.Add(button);
            }

            // Buttons are added in order: YesNoCancel gives Evet, Hayır, İptal, and OkCancel gives
            // Tamam and İptal.
            if (buttons == MessageBoxButton.Ok || buttons == MessageBoxButton.OkCancel)
            {
                AddButton("Tamam", MessageBoxResult.Ok, true);
            }

            if (buttons == MessageBoxButton.YesNo || buttons == MessageBoxButton.YesNoCancel)
            {
                AddButton("Evet", MessageBoxResult.Yes, false);
                AddButton("Hayır", MessageBoxResult.No, true);
            }

            if (buttons == MessageBoxButton.OkCancel || buttons == MessageBoxButton.YesNoCancel)
            {
                AddButton("İptal", MessageBoxResult.Cancel, true);
            }

            var tcs = new TaskCompletionSource<MessageBoxResult>();
            
            // res is read only when Closed fires, so it holds whichever button set it last;
            // TrySetResult tolerates a second completion attempt.
            msgbox.Closed += delegate { tcs.TrySetResult(res); };

            if (parent != null)
            {
                // With a parent the box is modal to it; the returned task comes from the Closed
                // handler either way.
                msgbox.ShowDialog(parent);
            }
            else
            {
                msgbox.Show();
            }

            return tcs.Task;
        }
    }
}
