/*
 * Avalonia user control whose content is loaded from its paired XAML when constructed.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.Help;

public class HelpPageView : UserControl
{
    public HelpPageView()
    {
        InitializeComponent();
    }

    private void InitializeComponent()
    {
        AvaloniaXamlLoader.Load(this);
    }
}
