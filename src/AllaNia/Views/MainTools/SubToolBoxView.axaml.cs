/*
 * Avalonia user control whose layout is loaded from its matching XAML markup when constructed.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.MainTools
{
    public class SubToolBoxView : UserControl
    {
        public SubToolBoxView()
        {
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
