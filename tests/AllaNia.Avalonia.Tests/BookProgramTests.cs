using System.Linq;
using Avalonia;
using Avalonia.Controls;
using Avalonia.Headless.XUnit;
using Avalonia.Media;
using Avalonia.VisualTree;
using AllaNia.Enums;
using AllaNia.Models;
using AllaNia.ViewModels.UserControls;
using AllaNia.ViewModels.WhiteBoard;
using AllaNia.Views;
using AllaNia.Views.BookContent;
using AllaNia.Views.Home;
using AllaNia.Views.UserControls;
using AllaNia.Views.WhiteBoard;
using Xunit;

namespace AllaNia.Avalonia.Tests
{
    public class BookProgramTests
    {
        [AvaloniaFact]
        public void Home_shows_the_book_and_a_unit_opens_its_page()
        {
            var window = Ui.OpenMainWindow();
            var home = Ui.Find<HomePageView>(window, h => true);

            Assert.True(App.ToolContext.ScreenManager.HomeIsVisible);
            Ui.Find<TextBlock>(home, t => t.Text == "Örnek Kitap");

            Ui.Click(window, Ui.Button(home, "2. Ünite"));

            Assert.False(App.ToolContext.ScreenManager.HomeIsVisible);
            Assert.Equal(3, App.ToolContext.CurrentBook.CurrentPage);
        }
    }
}
