/*
 * Code-behind for the book page tools view; constructing it only loads the control's XAML layout.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using Avalonia.Media.Imaging;
using Avalonia.Platform;
using AllaNia.Services;
using AllaNia.ViewModels;
using App = AllaNia.App;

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
