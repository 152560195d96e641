/*
 * Backs an Avalonia user control whose content comes from its paired XAML, loaded in the
 * constructor.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
namespace AllaNia.Views.Notes
{
    public class NotesView : UserControl
    {
        public NotesView()
        {
            this.InitializeComponent();
        }
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
