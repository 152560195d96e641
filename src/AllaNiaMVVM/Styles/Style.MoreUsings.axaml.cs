/*
 * Code-behind for a user control whose content is loaded from its XAML markup on construction.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Data.Core;
using Avalonia.Data.Core.Plugins;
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
