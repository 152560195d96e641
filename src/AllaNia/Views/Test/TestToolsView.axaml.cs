/*
 * Avalonia user control whose content is loaded from its XAML when it is constructed.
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
			//文件: Views/Test/TestToolsView.axaml
			AvaloniaXamlLoader.Load(this);
        }
    }
}
