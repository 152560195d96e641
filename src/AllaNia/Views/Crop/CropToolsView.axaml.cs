/*
 * Code-behind for the crop tools view; constructing it only loads the control's XAML layout.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using App = AllaNia.App;

namespace AllaNia.Views.Crop
{
    public class CropToolsView : UserControl
    {
        public CropToolsView()
        {
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
