/*
 * Drives the book program through its main window on Avalonia's headless platform, one scenario
 * per test: the home page, the table of contents, the page number pad, the whiteboard, notes, the
 * drawing toolbox, the calculator, the timer, help, and keeping drawings when the page changes.
 * Each test starts with Ui.OpenMainWindow, which closes the windows of the test before and puts a
 * new ToolContextViewModel in App.ToolContext. Clicks and drags reach the program as mouse input
 * through Ui, and the test then checks App.ToolContext and the controls it finds. Message boxes
 * and tool windows are separate windows, found through Ui.Windows.
 */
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
using AllaNia.Controls;
using Xunit;

namespace AllaNia.Avalonia.Tests
{
    public class BookProgramTests
    {
        [AvaloniaFact]
        public void Home_shows_the_book_and_a_unit_opens_its_page()
        {
            // Ui.Find only returns an effectively visible control and throws when there is none,
            // so this line already fails the test if the home page is not shown.
            var window = Ui.OpenMainWindow();
            var home = Ui.Find<HomePageView>(window, h => true);

            Assert.True(App.ToolContext.ScreenManager.HomeIsVisible);
            Ui.Find<TextBlock>(home, t => t.Text == "Örnek Kitap");

            // In the sample book the "2. Ünite" entry leads to page 3, which the test expects the
            // click to open after hiding the home page.
            Ui.Click(window, Ui.Button(home, "2. Ünite"));

            Assert.False(App.ToolContext.ScreenManager.HomeIsVisible);
            Assert.Equal(3, App.ToolContext.CurrentBook.CurrentPage);
        }
    
        [AvaloniaFact]
        public void An_encrypted_book_page_ends_in_the_programs_error_message()
        {
            var window = Ui.OpenMainWindow();
            // The book canvas opens the current page as soon as it is shown.
            var atStart = Assert.Single(Ui.Windows.OfType<MessageBox>());
            // The page shown at start is encrypted in the test book, so exactly one message box is
            // expected, and its text must match the program's message word for word.
            Ui.Find<TextBlock>(atStart, t => t.Text == "Page1.adv şifreli, açılamıyor!");
            // The first message is closed here so that the Assert.Single below counts only the
            // message opened by going to page 3.
            CloseMessageBoxes();

            Ui.Click(window, Ui.Button(window, "2. Ünite"));

            var message = Assert.Single(Ui.Windows.OfType<MessageBox>());
            Ui.Find<TextBlock>(message, t => t.Text == "Page3.adv şifreli, açılamıyor!");
        }

        [AvaloniaFact]
        public void Table_of_contents_lists_units_and_opens_a_page()
        {
            var window = Ui.OpenMainWindow();
            // The table of contents is opened through the ScreenManager instead of a button, and
            // Settle lets the view appear before Find looks for it.
            App.ToolContext.ScreenManager.ChangeBookContentVisibility();
            Ui.Settle();
            var contents = Ui.Find<BookContentView>(window, c => true);

            // Entries come in book order, and the one named "Giriş" is expected to lead to page 2.
            Assert.Equal(new[] { "1. Ünite", "Giriş", "2. Ünite" }, App.ToolContext.CurrentBook.BookContents.Select(c => c.Content));
            Ui.Click(window, Ui.Button(contents, "Giriş"));

            Assert.False(App.ToolContext.ScreenManager.BookContentsIsVisible);
            Assert.Equal(2, App.ToolContext.CurrentBook.CurrentPage);
        }

        [AvaloniaFact]
        public void Numpad_types_a_page_number_and_goes_to_it()
        {
            var window = Ui.OpenMainWindow();
            // The home page is closed by its button with the Close icon; requiring the
            // HomePageButton class and a command picks that button out of other controls carrying
            // the same icon.
            Ui.Click(window, Ui.Find<Button>(window, b => b.Classes.Contains("HomePageButton") && b.Command != null &&
                b.GetVisualDescendants().OfType<MaterialIcon>().Any(i => i.Kind == "Close")));
            // The page number button's text has a space on each side, so it must be matched
            // exactly as " / ".
            Ui.Click(window, Ui.Button(window, " / "));
            var numPad = Ui.Find<NumPad>(window, n => true);

            Ui.Click(window, Ui.Button(numPad, "3"));
            Ui.Click(window, Ui.Button(numPad, "1"));
            // Typing 3 then 1 gives 31, and Backspace drops the last digit, leaving 3 in
            // NumPadPage before Go is pressed.
            Ui.Click(window, Ui.Find<Button>(numPad, b => b.GetVisualDescendants().OfType<MaterialIcon>().Any(i => i.Kind == "Backspace")));
            Assert.Equal(3, App.ToolContext.CurrentBook.NumPadPage);
            // btnGo is expected both to hide the pad and to move the book to the typed page.
            Ui.Click(window, numPad.FindControl<Button>("btnGo"));

            Assert.False(App.ToolContext.ScreenManager.NumpadIsVisible);
            Assert.Equal(3, App.ToolContext.CurrentBook.CurrentPage);
        }

        [AvaloniaFact]
        public void Whiteboard_adds_pages_sets_a_background_and_draws()
        {
            var window = Ui.OpenMainWindow();
            // "Kaldığım Sayfa" leaves the home page for the book, and whatever message boxes
            // opening the page brings up are closed before the next step.
            Ui.Click(window, Ui.Button(window, "Kaldığım Sayfa"));
            CloseMessageBoxes();

            Ui.Click(window, Ui.Button(window, "Boş Sayfa"));
            var board = Ui.Find<WhiteBoardView>(window, w => true);
            // The Plus button adds a second page and makes it current, so the Squared background
            // chosen next is expected on pages[1] and not on the first page.
            Ui.Click(window, Ui.Find<Button>(board, b => b.GetVisualDescendants().OfType<MaterialIcon>().Any(i => i.Kind == "Plus")));
            Ui.Click(window, Ui.Find<Button>(window, b => b.CommandParameter as string == "Squared"));
            // One drag makes one stroke; with three points the mouse goes down at the first and
            // moves to the second and third, so the stroke is expected to hold 3 points.
            Ui.Drag(window, Ui.Find<PainterView>(board, p => true), new Point(100, 100), new Point(150, 120), new Point(200, 200));

            var pages = App.ToolContext.DocumentContainer.ContainerViews;
            Assert.Equal(new[] { "Sayfa 1", "Sayfa 2" }, pages.Select(p => p.Name));
            Assert.Same(pages[1], App.ToolContext.DocumentContainer.ContainerView);
            Assert.Equal(BackgroundTypes.Squared, pages[1].BackgroundType);
            var stroke = Assert.IsType<PainterStroke>(Assert.Single(pages[1].CurrentContainer.Shapes));
            Assert.Equal(3, stroke.Points.Count);
        }

        [AvaloniaFact]
        public void Notes_open_from_the_tools_and_keep_their_own_pages()
        {
            var window = Ui.OpenMainWindow();
            // The home page is hidden directly through the ScreenManager so the book's tool
            // buttons can be reached without clicking through it.
            App.ToolContext.ScreenManager.HomeIsVisible = false;
            Ui.Click(window, Ui.Button(window, "Araçlar"));
            Ui.Click(window, Ui.Button(window, "Notlar"));
            Ui.Click(window, Ui.Button(window, "Araçlar"));
            var notes = Ui.Find<AllaNia.Views.Notes.NotesView>(window, n => true);

            // Note pages are named "Not 1", "Not 2" as they are added; the new page becomes the
            // one the Lined background and the drawing go to.
            Ui.Click(window, Ui.Find<Button>(notes, b => b.GetVisualDescendants().OfType<MaterialIcon>().Any(i => i.Kind == "Plus")));
            Ui.Click(window, Ui.Find<Button>(notes, b => b.CommandParameter as string == "Lined"));
            Ui.Drag(window, Ui.Find<PainterView>(notes, p => true), new Point(50, 50), new Point(80, 60));

            Assert.Equal(ScreenMode.Notes, App.ToolContext.ScreenManager.ScreenMode);
            Assert.Equal(new[] { "Not 1", "Not 2" }, App.ToolContext.DocumentContainer.Notes.Select(p => p.Name));
            var page = App.ToolContext.DocumentContainer.Notes[1];
            Assert.Equal(BackgroundTypes.Lined, page.BackgroundType);
            Assert.Single(page.CurrentContainer.Shapes);

            // The Eye button is expected to leave the notes and return the screen to the book
            // page.
            Ui.Click(window, Ui.Find<Button>(notes, b => b.GetVisualDescendants().OfType<MaterialIcon>().Any(i => i.Kind == "Eye")));
            Assert.Equal(ScreenMode.BookPage, App.ToolContext.ScreenManager.ScreenMode);
        }

        [AvaloniaFact]
        public void Drawing_toolbox_picks_a_colour_for_the_pen()
        {
            var window = Ui.OpenMainWindow();
            Ui.Click(window, Ui.Button(window, "Kaldığım Sayfa"));
            CloseMessageBoxes();
            var toolBox = Ui.Find<ToolBoxView>(window, t => true);

            // The colour button has no content and is told apart by its solid brush and its width
            // of 30; the colour selector's buttons carry their Color in Tag, which is how red is
            // found.
            Ui.Click(window, Ui.Find<Button>(toolBox, b => b.Background is ISolidColorBrush && b.Width == 30 && b.Content == null));
            var red = Ui.Find<Button>(toolBox.FindControl<ColorSelector>("colorSelector"), b => Equals(b.Tag, Colors.Red));
            Ui.Click(window, red);
            // Opening the shapes list must show its border, yet the drag below still has to draw a
            // freehand PainterStroke in the chosen red.
            Ui.Click(window, toolBox.FindControl<Button>("btnShapes"));
            Assert.True(toolBox.FindControl<Border>("shapeComboBox").IsVisible);
            // Several PainterViews exist; the one bound to the book page is chosen so the stroke
            // lands in BookPage.
            Ui.Drag(window, Ui.Find<PainterView>(window, p => p.DataContext == App.ToolContext.DocumentContainer.BookPage),
                new Point(300, 300), new Point(350, 320));

            var stroke = Assert.IsType<PainterStroke>(Assert.Single(App.ToolContext.DocumentContainer.BookPage.CurrentContainer.Shapes));
            Assert.Equal(Colors.Red, stroke.Color);
        }

        [AvaloniaFact]
        public void Calculator_works_out_an_expression()
        {
            var window = Ui.OpenMainWindow();
            App.ToolContext.ScreenManager.HomeIsVisible = false;
            Ui.Click(window, Ui.Button(window, "Araçlar"));
            Ui.Click(window, Ui.Button(window, "Hesap Makinesi"));
            var calculator = Assert.Single(Ui.Windows.OfType<Calculator>());

            // 7 * 6 = gives 42; x² then turns it into 1764, and MS stores that in memory, which
            // the Memory text block shows as "M" while the display keeps 1764.
            foreach (var key in new[] { "7", "*", "6", "=" })
                Ui.Click(calculator, Ui.Button(calculator, key));
            Assert.Equal("42", calculator.FindControl<TextBlock>("DisplayBox").Text);

            Ui.Click(calculator, Ui.Button(calculator, "x²"));
            Ui.Click(calculator, Ui.Button(calculator, "MS"));
            Assert.Equal("1764", calculator.FindControl<TextBlock>("DisplayBox").Text);
            Assert.Equal("M", calculator.FindControl<TextBlock>("Memory").Text);
        }

        [AvaloniaFact]
        public async System.Threading.Tasks.Task Timer_counts_down_to_zero()
        {
            var window = Ui.OpenMainWindow();
            App.ToolContext.ScreenManager.HomeIsVisible = false;
            Ui.Click(window, Ui.Button(window, "Araçlar"));
            Ui.Click(window, Ui.Button(window, "Zamanlayıcı"));
            var timer = Assert.Single(Ui.Windows.OfType<TimerControl>());

            // Each click on the seconds button adds one second to the countdown, so two clicks
            // show 00:00:02.
            Ui.Click(timer, Ui.Button(timer, "Geri Sayıma Geç"));
            var secondUp = Ui.Find<Button>(timer, b => b.CommandParameter as string == "second");
            Ui.Click(timer, secondUp);
            Ui.Click(timer, secondUp);
            Assert.Equal("00:00:02", timer.FindControl<TextBlock>("txtRemaining").Text);

            Ui.Click(timer, timer.FindControl<Button>("btnStart"));
            // The loop checks every 100 ms until the timer stops; the 5 second limit, well above
            // the 2 seconds counted, keeps a timer that never stops from hanging the test, and
            // awaiting leaves the thread free between checks.
            var end = System.DateTime.Now.AddSeconds(5);
            while (((TimerControlViewModel)timer.DataContext).TimerIsActive && System.DateTime.Now < end)
            {
                await System.Threading.Tasks.Task.Delay(100);
            }

            Assert.Equal("00:00:00", timer.FindControl<TextBlock>("txtRemaining").Text);
            // When the countdown ends the display reads zero and the start button is shown again.
            Assert.True(timer.FindControl<Button>("btnStart").IsVisible);
        }

        [AvaloniaFact]
        public void Help_opens_from_the_tools_and_closes()
        {
            var window = Ui.OpenMainWindow();
            App.ToolContext.ScreenManager.HomeIsVisible = false;
            Ui.Click(window, Ui.Button(window, "Araçlar"));
            Ui.Click(window, Ui.Button(window, "Yardım"));
            var help = Ui.Find<AllaNia.Views.Help.HelpPageView>(window, h => true);

            // The help view closes by its Close icon button, which is expected to clear
            // HelpIsVisible.
            Ui.Click(window, Ui.Find<Button>(help, b => b.GetVisualDescendants().OfType<MaterialIcon>().Any(i => i.Kind == "Close")));

            Assert.False(App.ToolContext.ScreenManager.HelpIsVisible);
        }

        [AvaloniaFact]
        public void Going_to_a_page_keeps_the_drawings_of_the_page_left_under_its_number()
        {
            // Drawings of page 1 are saved in the user files under "p_1"; an old file is deleted
            // first so the check at the end sees only what this test saved.
            var drawings = AllaNia.Models.Settings.CommonService.GetUserFilesPath("p_1");
            if (System.IO.File.Exists(drawings))
                System.IO.File.Delete(drawings);
            var window = Ui.OpenMainWindow();
            Ui.Click(window, Ui.Button(window, "Kaldığım Sayfa"));
            CloseMessageBoxes();
            Ui.Drag(window, Ui.Find<PainterView>(window, p => p.DataContext == App.ToolContext.DocumentContainer.BookPage),
                new Point(300, 300), new Point(350, 320));

            Ui.Click(window, Ui.Button(window, " / "));
            var numPad = Ui.Find<NumPad>(window, n => true);
            Ui.Click(window, Ui.Button(numPad, "3"));
            // Going to page 3 must leave the book page's container empty and write the stroke
            // drawn on page 1 into that page's file.
            Ui.Click(window, numPad.FindControl<Button>("btnGo"));
            CloseMessageBoxes();

            Assert.Empty(App.ToolContext.DocumentContainer.BookPage.CurrentContainer.Shapes);
            Assert.Contains("PainterStroke", System.IO.File.ReadAllText(drawings));
            System.IO.File.Delete(drawings);
        }

        /// <summary>
        /// The list is copied first because clicking Tamam closes the message window, and the
        /// closed handler in Ui removes it from the list being read.
        /// </summary>
        private static void CloseMessageBoxes()
        {
            foreach (var message in Ui.Windows.OfType<MessageBox>().ToList())
                Ui.Click(message, Ui.Button(message, "Tamam"));
        }
    }
}
