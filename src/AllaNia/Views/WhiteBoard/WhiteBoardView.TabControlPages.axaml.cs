/*
 * A user control whose whole layout comes from its XAML, loaded when constructed.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.WhiteBoard
{
    public class WhiteBoardView : UserControl
    {
        public WhiteBoardView()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
