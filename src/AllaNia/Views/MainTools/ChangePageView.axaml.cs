/*
 * Avalonia user control that builds its content by loading its paired XAML markup when
 * constructed.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.MainTools
{
    public class ChangePageView : UserControl
    {
        public ChangePageView()
        {
            // Controls defined in the XAML exist only after this call returns.
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
