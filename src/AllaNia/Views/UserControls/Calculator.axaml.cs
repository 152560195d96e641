/*
 * Defines a window whose controls are built from its XAML markup when constructed.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.UserControls
{
    public class Calculator : Window
    {
        public Calculator()
        {
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
