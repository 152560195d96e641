/*
 * Code-behind for a user control that only loads its XAML markup.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Data;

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
