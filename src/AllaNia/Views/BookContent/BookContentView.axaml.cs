/*
 * Code-behind for a user control whose constructor only loads its XAML markup through
 * AvaloniaXamlLoader.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using AllaNia.Models;
using AllaNia.ViewModels.UserControls;

namespace AllaNia.Views.BookContent
{
    public class BookContentView : UserControl
    {
        public BookContentView()
        {
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
