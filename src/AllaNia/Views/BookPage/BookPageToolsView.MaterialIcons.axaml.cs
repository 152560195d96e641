/*
 * Code-behind for a user control whose only work is loading its XAML markup.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.BookPage
{
    public class BookPageToolsView : UserControl
    {
        public BookPageToolsView()
        {
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
