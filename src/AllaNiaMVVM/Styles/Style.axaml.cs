/*
 * Loads this control's matching XAML markup through AvaloniaXamlLoader on construction.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNiaMVVM.Styles
{
    public class Style : UserControl
    {
        public Style()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
