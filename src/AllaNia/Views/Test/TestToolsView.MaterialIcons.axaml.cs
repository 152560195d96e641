/*
 * Avalonia user control whose constructor builds its visual content by loading its paired XAML
 * markup.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.Test
{
    public class TestToolsView : UserControl
    {
        public TestToolsView()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
