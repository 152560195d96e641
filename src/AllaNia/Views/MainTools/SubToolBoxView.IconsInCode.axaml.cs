/*
 * Loads the view's XAML, then sets two named Material icons to kinds cast from fixed integers.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using Material.Icons;
using Material.Icons.Avalonia;
using AllaNia.AttributeMethod;

namespace AllaNia.Views.MainTools
{
    public class SubToolBoxView : UserControl
    {
        private const MaterialIconKind ToolsIconKind = (MaterialIconKind)3731;
        private const MaterialIconKind BlankPageIconKind = (MaterialIconKind)3769;

        public SubToolBoxView()
        {
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
            this.FindControl<MaterialIcon>("ToolsIcon").Kind = ToolsIconKind;
            this.FindControl<MaterialIcon>("BlankPageIcon").Kind = BlankPageIconKind;
        }
    }
}
