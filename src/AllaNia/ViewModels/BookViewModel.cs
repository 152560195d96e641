/*
 * Loads the book when constructed and exposes its name, last page, contents and current page for
 * binding. The page and question commands do not change pages themselves. Each raises an event
 * with a null check, so the page only changes if something has subscribed, and otherwise the
 * command does nothing. GoToPage also hides the home, contents and numpad screens through
 * App.ToolContext.ScreenManager and clears the numpad number before raising GotoPageClicked.
 * NumpadNumCommand builds that number one digit at a time.
 */
using System;
using System.Collections.ObjectModel;
using Avalonia;
using Avalonia.Media.Imaging;
using AllaNia.Events;
using AllaNia.Models;
using AllaNia.Services;
using AllaNia.ViewModels.UserControls;

namespace AllaNia.ViewModels
{
    /// <summary>
    /// The open book: its data, the current page and question, and the page commands that the book
    /// canvas handles through the events.
    /// </summary>
    public class BookViewModel : ViewModelBase
    {
        private int _currentPage;
        private int _numPadPage;
        private double _pageWidth;
        private double _pageHeight;
        private Question _currentQuestion;

        public event VoidMethodDelegate NextPageClicked;
        public event VoidMethodDelegate PreviousPageClicked;
        public event PageNoEnteredEventHandler GotoPageClicked;
        public event Action<Question> ShowQuestionClicked;
        public event Action<Question> ShowQuestionAnswerClicked;
        public event VoidMethodDelegate TestClosed;
        public event Action<Rect> CropSelected;
        public event VoidMethodDelegate CropClosed;

        public BookViewModel()
        {
            // The book is loaded here, before BookContents and the start page are read from it
            // below.
            Book = new BookModel("");
            Book.LoadBook();
            BookContents = new BookContentViewModel(Content).BookContents;
            // Starts one page past FirstPage, so a FirstPage of 4 opens page 5; with no BookInfo
            // it starts at 1.
            _currentPage = (Book.BookInfo?.FirstPage ?? 0) + 1;
        }

        public BookModel Book { get; }

        public string Title => Book.BookInfo?.BookName;

        /// <summary>
        /// Is 0 while BookInfo is null.
        /// </summary>
        public int LastPage => Book.BookInfo?.LastPage ?? 0;

        public EnglishBookModel Content => Book.Content;

        public ObservableCollection<BookContentModel> BookContents { get; }

        public Bitmap PublisherLogo { get; set; }

        public int CurrentPage
        {
            get => _currentPage;
            set => Update(ref _currentPage, value);
        }

        public double PageWidth
        {
            get => _pageWidth;
            set => Update(ref _pageWidth, value);
        }

        public double PageHeight
        {
            get => _pageHeight;
            set => Update(ref _pageHeight, value);
        }

        public Question CurrentQuestion
        {
            get => _currentQuestion;
            set => Update(ref _currentQuestion, value);
        }

        /// <summary>
        /// The page number typed on the numpad.
        /// </summary>
        public int NumPadPage
        {
            get => _numPadPage;
            set => Update(ref _numPadPage, value);
        }

        public void NextPage()
        {
            NextPageClicked?.Invoke();
        }

        public void PreviousPage()
        {
            PreviousPageClicked?.Invoke();
        }

        /// <summary>
        /// Closes the home, contents and numpad and opens the page.
        /// </summary>
        public void GoToPage(object parameter)
        {
            // Convert.ToInt32 gives 0 for null and throws on text that is not a number.
            var page = Convert.ToInt32(parameter);
            App.ToolContext.ScreenManager.HomeIsVisible = false;
            App.ToolContext.ScreenManager.BookContentsIsVisible = false;
            App.ToolContext.ScreenManager.NumpadIsVisible = false;
            // Cleared so that the next numpad entry starts from an empty number.
            NumPadPage = 0;
            GotoPageClicked?.Invoke(page);
        }

        /// <summary>
        /// A digit appends to the numpad's page number; -1 deletes its last digit.
        /// </summary>
        public void NumpadNumCommand(object parameter)
        {
            var number = Convert.ToInt32(parameter);
            // For example, 12 followed by 3 gives 123, and -1 then gives 12, because integer
            // division drops the last digit; -1 on 0 leaves 0.
            NumPadPage = number == -1 ? NumPadPage / 10 : NumPadPage * 10 + number;
        }

        public void ShowQuestionAnwer(object question)
        {
            // The cast throws if the parameter is not a Question; null is passed on as null.
            ShowQuestionAnswerClicked?.Invoke((Question)question);
        }

        public void CloseTest()
        {
            TestClosed?.Invoke();
        }

        public void CloseCrop()
        {
            CropClosed?.Invoke();
        }
    }
}
