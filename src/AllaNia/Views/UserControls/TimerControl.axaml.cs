/*
 * Builds a window whose content is loaded from its paired XAML markup when constructed.
 */
using Avalonia.Markup.Xaml;
using Avalonia.Controls;
using AllaNia.Views;
using Avalonia;

namespace AllaNia.Views.UserControls
{
    public partial class TimerControl : Window
    {
        public TimerControl()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Applies this class's XAML to this instance, creating the content the markup declares.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
