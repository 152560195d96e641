/*
 * Declares a user control whose visual content is built from its associated XAML markup when
 * constructed.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using Avalonia.Styling;
using Material.Icons;
using Avalonia.Layout;


namespace AllaNia.Views.WhiteBoard
{
    public class WhiteBoardToolsView : UserControl
    {
        public WhiteBoardToolsView()
        {
            // Without this call the view would have no child controls from the markup.
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
