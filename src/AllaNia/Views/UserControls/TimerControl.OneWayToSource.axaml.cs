/*
 * A window whose contents are built from its paired XAML markup at construction.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.UserControls
{
    public class TimerControl : Window
    {
        public TimerControl()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Without this load, none of the XAML-declared controls exist on the window.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
