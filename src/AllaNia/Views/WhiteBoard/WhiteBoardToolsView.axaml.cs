/*
 * Avalonia user control whose constructor builds its visual content by loading the matching XAML
 * markup.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.WhiteBoard
{
    public class WhiteBoardToolsView : UserControl
    {
        public WhiteBoardToolsView()
        {
            // Loads the markup into this instance, so the control's content exists once
            // construction finishes.
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
