/*
 * Shows a view whose content comes entirely from its XAML markup; the constructor just loads that
 * markup and adds no behavior.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Controls.Mixins;
using Avalonia.Input;
using Avalonia.Markup.Xaml;
using AllaNia.UserControls;
using AllaNia.Models;
using Avalonia.Controls.Shapes;
using Avalonia.Media;
using Material.Dialog;
using Avalonia.Threading;
using AllaNia.Controls;

namespace AllaNia.Views
{
    public class ContainersView : UserControl
    {
        public ContainersView()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
