/*
 * A plain user control whose constructor only loads its XAML markup through AvaloniaXamlLoader; it
 * adds no behavior of its own.
 */
using Avalonia.Data;
using Avalonia.Markup.Xaml;
using Avalonia.Markup.Xaml.MarkupExtensions;

namespace AllaNia.Views
{
    using Avalonia;
    using Avalonia.Collections;
    using Avalonia.Controls;
    using Avalonia.Markup.Xaml;
    using Avalonia.Layout;

    public class TextView : UserControl
    {
        public TextView()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
