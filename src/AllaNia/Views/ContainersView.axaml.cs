/*
 * Loads the view's XAML layout in the constructor; the code-behind keeps no state and adds no
 * behaviour beyond that.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using AllaNia.Tools;
using System.Reactive;
using AllaNia.Controls;
using AllaNia.Helper;
using Avalonia;
using Avalonia.Layout;
using Avalonia.Rendering.SceneGraph;
using AllaNia.Models;
using AllaNia.UserControls;

namespace AllaNia.Views;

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
