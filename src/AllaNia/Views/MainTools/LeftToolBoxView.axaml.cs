/*
 * Avalonia user control whose constructor builds its visual tree from the matching XAML markup.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.MainTools
{
    public class LeftToolBoxView : UserControl
    {


        public LeftToolBoxView()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
