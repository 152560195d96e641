/*
 * A user control whose constructor populates itself by loading its associated XAML markup at
 * construction.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.Notes;

public class NotesView : UserControl
{
    public NotesView()
    {
        InitializeComponent();
    }
    private void InitializeComponent()
    {
        AvaloniaXamlLoader.Load(this);
    }
}
