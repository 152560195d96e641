/*
 * Avalonia user control whose constructor builds its content from the matching XAML markup.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.Help
{
    public partial class HelpPageView : UserControl
    {
        public HelpPageView()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
