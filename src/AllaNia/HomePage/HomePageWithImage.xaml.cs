/*
 * Shows a book's contents as pages of tiles, 3 rows by 6 columns, with a strip of extra-section
 * buttons beside them. Sizing depends on laid-out panel sizes, so loading waits for Loaded. It
 * then fills _allContents from the book's units and extras, or from the single extras section that
 * matches the page type, works out how many parts there are and shows the first. Clicking a tile
 * either raises BookClicked or ActivityClicked for the host, or opens an overlay in grdSubSpecial:
 * a nested section page, a video or sound player, or a flash card. Each overlay is removed when it
 * raises its closed event. The previous and next buttons move through the parts using _currentPart
 * and _partCount, and only the Loaded handler sets _partCount.
 */
using AllaNia.Core.Services;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.UserControls;
using AllaNia.UserControls;

namespace AllaNia.HomePage
{
    /// <summary>
    ///     HomePageWithImage.xaml etkileşim mantığı
    /// </summary>
    public partial class HomePageWithImage : UserControl
    {
        /// <summary>
        /// Folder under the base book directory that is handed to every UnitControl this page
        /// creates.
        /// </summary>
        private readonly string _unitsPath;
        private readonly BookContentType _pageType;
        private readonly EnglishBookModel _bookContent;
        /// <summary>
        /// Every tile built by LoadUnits, in load order. ShowPart copies a slice of this list into
        /// pnlContents. Extras buttons go straight into pnlExtras and are never added here.
        /// </summary>
        private readonly List<UnitControl> _allContents = new List<UnitControl>();
        /// <summary>
        /// Zero-based index of the part now shown. The previous and next handlers keep it within 0
        /// to _partCount - 1.
        /// </summary>
        private int _currentPart;
        private int _partCount;
        private readonly BookModel _book;
        /// <summary>
        /// The 3 by 6 grid gives 18 tiles per part. ShowPart's last offset of 17 and the pager
        /// check against 18 in LoadUnitsAndExtras are written as literals that match this product.
        /// </summary>
        private const int rowCount = 3;
        private const int columnCount = 6;
        private const int ContentListCount = rowCount * columnCount;
        /// <summary>
        /// Looked up by book title. A LastPage of 0 means no saved page. Otherwise it drives the
        /// rememberLastPage indicator and both go-to-last-page handlers.
        /// </summary>
        private readonly BookSettings _bookSettings;

        /// <summary>
        /// The top-level page uses the default Unit type. Nested section pages are created by
        /// OpenBook_MouseDown with Animations, Posters, Songs or FlashCards.
        /// </summary>
        public HomePageWithImage(EnglishBookModel bookContent, BookContentType pageType = BookContentType.Unit)
        {
            try
            {
                InitializeComponent();
                // The path is built by plain concatenation, so BaseBookDirectory has to end with a
                // separator for this to name a subfolder.
                _unitsPath = CommonService.Paths.BaseBookDirectory + "Book\\Units\\";
                _bookContent = bookContent;
                _pageType = pageType;

                // Settings
                _bookSettings = new BookSettings().GetBookSettings(_bookContent?.Title);

                // Loading is deferred because LoadUnits divides pnlContents.ActualWidth and
                // ActualHeight, which stay zero until the control has been laid out.
                Loaded += (HomePage_Loaded);
            }
            catch (Exception ex)
            {
                // Any failure is shown with code E396 and the control is still created. If
                // InitializeComponent threw, the Loaded handler is never attached and the page
                // stays empty.
                CommonService.ShowMessage(ex.Message, "",
                    messageCode: "E396");
            }
        }

        #region Events

        /// <summary>
        /// Carries a page number for the host to open. The tile, return-page and last-page handlers
        /// all set BookMode to Normal before raising it.
        /// </summary>
        public event BookClickedDelegate BookClicked;
        public event ActivityClickedDelegate ActivityClicked;
        public event VoidMethodDelegate ExamClicked;
        public event VoidMethodDelegate PresentationClicked;
        public event VoidMethodDelegate LibraryClicked;
        /// <summary>
        /// Raised with this control as its argument when the return-home button is clicked. A
        /// parent page listens to it to remove this nested page from its overlay grid.
        /// </summary>
        public event CloseObjectEventDelegate HomePageClosedEventHandler;

        #endregion

        #region Methods

        private void HomePage_Loaded(object sender, RoutedEventArgs e)
        {
            // The library button appears only when the library holds two or more books.
            pnlLibrary.Visibility = Core.Models.Library.Books.Count > 1 ? Visibility.Visible : Visibility.Collapsed;
            rememberLastPage.Visibility = _bookSettings.LastPage != 0 ? Visibility.Visible : Visibility.Collapsed;
            LoadBookContents();
            switch (_pageType)
            {
                case BookContentType.Unit:
                    LoadUnitsAndExtras();
                    // A Unit page falls through into the shared paging code once units and extras
                    // are loaded. The other page types skip LoadUnitsAndExtras and load their
                    // section's items below before paging.
                    goto case BookContentType.Extras;
                case BookContentType.Extras:
                case BookContentType.Animations:
                case BookContentType.Posters:
                case BookContentType.Songs:
                case BookContentType.FlashCards:
                    if (_pageType != BookContentType.Unit)
                        LoadSectionContents();
                    // Ceiling division that gives the number of parts. For 40 tiles, 40 / 18 = 2,
                    // and 2 * 18 = 36 is less than 40, so there are 3 parts. For 36 tiles there
                    // are exactly 2. For 0 tiles there are 0 parts.
                    _partCount = _allContents.Count / ContentListCount;
                    if (_partCount * ContentListCount < _allContents.Count)
                        ++_partCount;
                    // With no tiles, ShowPart(0) computes an end index of -1, so nothing is added.
                    ShowPart(0);
                    break;
                default:
                    // Any other page type throws from inside the Loaded handler, where nothing
                    // here catches it.
                    throw new ArgumentOutOfRangeException();
            }
        }

        /// <summary>
        /// Load Units and Extras
        /// </summary>
        public void LoadUnitsAndExtras()
        {
            try
            {
                txtTitle.Text = _bookContent.Title;
                // Units are sorted by page number and wired as Unit. Each unit therefore opens
                // through OpenBook_MouseDown and is disabled when its page is 0.
                LoadUnits(_bookContent.Units.OrderBy(c => c.Page), BookContentType.Unit);

                // Extras are also wired as Unit. OpenBook_MouseDown then branches on each item's
                // own UnitType, so an Animations extra opens a nested Animations page.
                if (_bookContent.Extras != null && _bookContent.Extras.Any())
                    LoadExtras(_bookContent.Extras.OrderBy(c => c.Order), BookContentType.Unit);
                else
                    grdExtrasContainer.Visibility = Visibility.Hidden;

                // The return-to-page button is shown only when MainWindow.TmpPageNo holds a
                // positive page.
                brdReturnPage.Visibility =
                    MainWindow.TmpPageNo > 0 ? Visibility.Visible : Visibility.Collapsed;
                // The pager appears only when there is a second part. Exactly 18 tiles fit on one
                // part, so the pager stays hidden.
                pnlPager.Visibility =
                    _allContents.Count > 18 ? Visibility.Visible : Visibility.Collapsed;
            }
            catch (Exception ex)
            {
                // Errors are reported rather than rethrown. Any tiles already added stay in
                // _allContents, and HomePage_Loaded still pages them.
                CommonService.ShowError(ex.Message, "Hata", "HP");
            }
        }

        private void LoadSectionContents()
        {
            // Takes the first extras entry whose type matches this page. If there is none, the
            // page keeps its default title and shows no tiles.
            var section = _bookContent.Extras?.FirstOrDefault(c => c.UnitType == _pageType);
            if (section == null) return;
            txtTitle.Text = section.Title;
            if (section.ExtrasContent != null)
                LoadUnits(section.ExtrasContent.OrderBy(c => c.Order), _pageType);
        }

        private void LoadBookContents()
        {
            var unitImages = new System.Resources.ResourceManager(CommonService.Resources.UnitImagesResource,
                Assembly.GetExecutingAssembly());
            // When the resource is missing or is not a byte array, the background is left as it
            // is.
            if (unitImages.GetObject("background.jpg") is byte[] imageasByte)
                using (var mem = new System.IO.MemoryStream(imageasByte))
                {
                    var bmpImage = new BitmapImage();
                    bmpImage.BeginInit();
                    // OnLoad decodes the whole image during EndInit, so the stream can be disposed
                    // when the using block ends.
                    bmpImage.CacheOption = BitmapCacheOption.OnLoad;
                    bmpImage.StreamSource = mem;
                    bmpImage.EndInit();
                    imgHomePageBackground.ImageSource = bmpImage;
                }

            var allBooksAssets =
                new System.Resources.ResourceManager(CommonService.Resources.JsonResource,
                    Assembly.GetExecutingAssembly());

            // The page cannot continue without the units.json resource. When it is absent or is
            // not a byte array, an error is shown and the process is terminated.
            if (!(allBooksAssets.GetObject("units.json") is byte[] json))
            {
                CommonService.ShowError("Uniteler Bulunamadı", "Hata");
                Environment.Exit(0);
                Application.Current.Shutdown();
            }
        }

        private void ShowPart(int partNo)
        {
            // Clearing first matters because the same tile elements are reused across parts, and a
            // WPF element can have only one parent.
            pnlContents.Children.Clear();
            _currentPart = partNo;
            // Worked example with 40 tiles: part 1 covers indexes 18 to 35, and part 2 starts at
            // 36 and is clamped to 39.
            var startIndex = partNo * ContentListCount;
            var endIndex = (startIndex) + 17;
            if (endIndex > _allContents.Count - 1) endIndex = _allContents.Count - 1;
            for (var i = startIndex; i <= endIndex; i++) pnlContents.Children.Add(_allContents[i]);
        }

        private void LoadUnits(IEnumerable<EnglsihBookContent> list, BookContentType bookContentType, bool first = true)
        {
            // pnlContents is cleared, but _allContents is only appended to, so a second call adds
            // its tiles after the first batch.
            pnlContents.Children.Clear();
            foreach (var c in list)
            {
                var uc = new UnitControl(c, _unitsPath, true);
                // One scale factor fits 6 columns across the width and 3 rows down the height,
                // using the smaller ratio. Example: a 1200x600 panel with 200x150 tiles gives
                // min(1, 1.33) = 1, so the tiles keep their size.
                double maxSize = Math.Min(pnlContents.ActualWidth / (uc.Width * columnCount), pnlContents.ActualHeight / (uc.Height * rowCount));
                uc.Width = uc.Width * maxSize;
                uc.Height = uc.Height * maxSize;
                uc.Margin = new Thickness(2);
                // Every call in this class leaves first at true, so Posters tiles always get
                // OpenPosterUnits_MouseDown.
                SetMouseEvents(uc, c, bookContentType, first);
                _allContents.Add(uc);
            }
        }
        private void LoadExtras(IEnumerable<EnglsihBookContent> list, BookContentType bookContentType, bool first = true)
        {
            pnlExtras.Children.Clear();
            foreach (var c in list)
            {
                var ec = new ExtrasButtonControl(c);
                // Each button is scaled to fill the extras container in its tighter dimension. The
                // corner radius uses the same factor so the shape is kept.
                double maxSize = Math.Min(grdExtrasContainer.ActualWidth / ec.Width, grdExtrasContainer.ActualHeight / ec.Height);
                ec.Width = ec.Width * maxSize;
                ec.Height = ec.Height * maxSize;
                ec.brdMain.CornerRadius = new CornerRadius(ec.brdMain.CornerRadius.TopLeft * maxSize);
                SetMouseEvents(ec, c, bookContentType, first);
                pnlExtras.Children.Add(ec);
            }
        }
        /// <summary>
        /// Attaches the click handler for the section type and enables the element only when that
        /// handler has data: a non-zero page for units, a ContentPath for media and flash cards,
        /// and a ContentPath or an Activity for posters. Extras get no handler and keep their
        /// enabled state.
        /// </summary>
        private void SetMouseEvents(UIElement element, EnglsihBookContent unit, BookContentType bookContentType, bool first = true)
        {
            switch (bookContentType)
            {
                case BookContentType.Unit:
                    element.MouseDown += OpenBook_MouseDown;
                    element.IsEnabled = unit.Page != 0;
                    break;
                case BookContentType.Animations:
                    element.MouseDown += OpenAnimation_MouseDown;
                    element.IsEnabled = string.IsNullOrEmpty(unit.ContentPath) == false;
                    break;
                case BookContentType.Posters:
                    if (first)
                    {
                        element.IsEnabled = string.IsNullOrEmpty(unit.ContentPath) == false;
                        element.MouseDown += OpenPosterUnits_MouseDown;
                    }
                    else
                    {
                        element.MouseDown += OpenPoster_MouseDown;
                        element.IsEnabled = unit.Activity != null;
                    }
                    break;
                case BookContentType.Songs:
                    element.MouseDown += OpenSong_MouseDown;
                    element.IsEnabled = string.IsNullOrEmpty(unit.ContentPath) == false;
                    break;
                case BookContentType.FlashCards:
                    element.MouseDown += OpenFlashCard_MouseDown;
                    element.IsEnabled = string.IsNullOrEmpty(unit.ContentPath) == false;
                    break;
                case BookContentType.Extras:
                    break;
                default:
                    throw new ArgumentOutOfRangeException(nameof(bookContentType), bookContentType, null);
            }
        }

        private void scrllPage_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
        }

        private void OpenBook_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Each handler reads the clicked item back from the sender's Tag, so every tile has to
            // carry its EnglsihBookContent there.
            var c = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            // Branches on the item's own type, not on this page's type.
            switch (c.UnitType)
            {
                case BookContentType.Unit:
                    // Open Book
                    CommonService.BookMode = BookModes.Normal;
                    BookClicked?.Invoke(c.Page);
                    break;
                case BookContentType.Animations:
                    {
                        // A nested page for the same book, stacked over this one inside
                        // grdSubSpecial. It is removed again when its return-home button raises
                        // HomePageClosedEventHandler.
                        var hp = new HomePageWithImage(_bookContent, BookContentType.Animations);
                        hp.HomePageClosedEventHandler += specialHomePage_SpecialHomePageClosedEventHandler;
                        grdSubSpecial.Children.Add(hp);
                        break;
                    }
                case BookContentType.Posters:
                    {
                        var hp = new HomePageWithImage(_bookContent, BookContentType.Posters);
                        hp.HomePageClosedEventHandler += specialHomePage_SpecialHomePageClosedEventHandler;
                        // Adds this page's current ActivityClicked subscribers to the nested page.
                        // Handlers attached to this page later are not forwarded, and a null event
                        // adds nothing.
                        hp.ActivityClicked += ActivityClicked;
                        grdSubSpecial.Children.Add(hp);
                        break;
                    }
                case BookContentType.Songs:
                    {
                        var hp = new HomePageWithImage(_bookContent, BookContentType.Songs);
                        hp.HomePageClosedEventHandler += specialHomePage_SpecialHomePageClosedEventHandler;
                        grdSubSpecial.Children.Add(hp);
                        break;
                    }
                case BookContentType.FlashCards:
                    {
                        var hp = new HomePageWithImage(_bookContent, BookContentType.FlashCards);
                        hp.HomePageClosedEventHandler += specialHomePage_SpecialHomePageClosedEventHandler;
                        grdSubSpecial.Children.Add(hp);
                        break;
                    }
                default:
                    throw new ArgumentOutOfRangeException();
            }
        }

        private void OpenAnimation_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var c = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            if (!string.IsNullOrEmpty(c.ContentPath))
            {
                // The file name is ContentPath with .mp4 appended, under Book\video. A missing
                // file is reported and nothing opens.
                var videoPath = $"{CommonService.Paths.BaseBookDirectory}Book\\video\\{c.ContentPath}.mp4";
                if (!System.IO.File.Exists(videoPath))
                {
                    CommonService.ShowError("Not Found", "Hata");
                    return;
                }

                // The overlay is cleared first, so the player is the only thing it holds. It is
                // sized to the overlay's current laid-out size.
                grdSubSpecial.Children?.Clear();
                var videoPlayer = new VideoPlayer(videoPath, false);
                videoPlayer.VideoPlayerClosedEventHandler += activity_ClosedEventHandler;
                videoPlayer.Width = grdSubSpecial.ActualWidth;
                videoPlayer.Height = grdSubSpecial.ActualHeight;
                grdSubSpecial.Children.Add(videoPlayer);
            }
        }

        private void OpenSong_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var c = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            if (!string.IsNullOrEmpty(c.ContentPath))
            {
                // Same pattern as the video handler, but with .mp3 files under Book\Sound.
                var soundPath = $"{CommonService.Paths.BaseBookDirectory}Book\\Sound\\{c.ContentPath}.mp3";
                if (!System.IO.File.Exists(soundPath))
                {
                    CommonService.ShowError("Not Found", "Hata");
                    return;
                }

                grdSubSpecial.Children?.Clear();
                var soundPlayer = new SoundPlayer(soundPath, true);
                soundPlayer.SoundPlayerClosedEventHandler += activity_ClosedEventHandler;
                soundPlayer.Width = grdSubSpecial.ActualWidth;
                soundPlayer.Height = grdSubSpecial.ActualHeight;
                grdSubSpecial.Children.Add(soundPlayer);
            }
        }

        private void OpenPosterUnits_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var posterUnit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            var posters = _bookContent.Extras.FirstOrDefault(c => c.UnitType == _pageType);
            // Shows the title of the section that matches this page's type, or null if there is
            // none, and hides the extras strip.
            txtTitle.Text = posters?.Title;
            grdExtrasContainer.Visibility = Visibility.Hidden;
        }

        private void OpenPoster_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var c = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            var posters = _bookContent.Extras.FirstOrDefault(d => d.UnitType == BookContentType.Posters);
            // Finds the poster unit with the clicked item's UnitNo, then passes every non-null
            // activity under it, in order, together with the clicked one, so the host can move
            // between them.
            var posterUnit = posters?.ExtrasContent.FirstOrDefault(d => d.UnitNo == c.UnitNo);
            if (posterUnit == null) return;
            var list = posterUnit.ExtrasContent.Where(d => d.Activity != null).Select(d => d.Activity).ToList();
            ActivityClicked?.Invoke(list, c.Activity);
        }

        private void OpenFlashCard_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var c = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            var posters = _bookContent.Extras.FirstOrDefault(d => d.UnitType == BookContentType.FlashCards);
            if (posters == null) return;
            // Every non-null path in the FlashCards section goes to the card along with the
            // clicked path. The card is added on top of whatever grdSubSpecial already holds.
            var list = posters.ExtrasContent.Where(d => d.ContentPath != null).Select(d => d.ContentPath).ToList();
            if (!string.IsNullOrEmpty(c.ContentPath))
            {
                var flashcard = new FlashCard(c.ContentPath, false, list)
                { Width = grdSubSpecial.ActualWidth, Height = grdSubSpecial.ActualHeight };
                flashcard.FlashCardClosedEventHandler += activity_ClosedEventHandler;
                grdSubSpecial.Children.Add(flashcard);
            }
        }

        /// <summary>
        /// Shared closed handler for the video, sound and flash card overlays. It removes the
        /// overlay, then resets the global activity flags.
        /// </summary>
        private void activity_ClosedEventHandler(UserControl userControl)
        {
            grdSubSpecial.Children.Remove(userControl);
            CloseActivity();
        }

        private void CloseActivity()
        {
            try
            {
                // Lets a page number be typed again and marks that no activity is showing. Any
                // exception here is swallowed.
                CommonService.PageNoCanBeEntered = true;
                CommonService.ActivityIsShowing = false;
            }
            catch (Exception)
            {
                // ignored
            }
        }

        private void specialHomePage_SpecialHomePageClosedEventHandler(UserControl userControl)
        {
            // Only removes the nested page. The activity flags are left alone.
            grdSubSpecial.Children.Remove(userControl);
        }

        #region UI Events

        private void pnlLibrary_MouseEnter(object sender, MouseEventArgs e)
        {
            var c = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            // Grows the library panel by 5 on enter. The leave handler shrinks it by the same 5,
            // so the two stay paired.
            pnlLibrary.Width += 5;
            pnlLibrary.Height += 5;
        }

        private void pnlLibrary_MouseLeave(object sender, MouseEventArgs e)
        {
            pnlLibrary.Width -= 5;
            pnlLibrary.Height -= 5;
        }

        private void brdLibrary_MouseDown(object sender, MouseButtonEventArgs e)
        {
            LibraryClicked?.Invoke();
        }

        private void brdClose_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // The application ends only when the user answers Yes. The book title is used as the
            // caption, or "AllaNia" if the title is null.
            if (CommonService.ShowMessage(AllaNia.Core.Properties.Resources.allania_quitapplicationmessage,
                    _bookContent.Title ?? "AllaNia", MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
                Environment.Exit(0);
        }
        private void btnReturnHome_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // The owner of this control is expected to remove it in response.
            HomePageClosedEventHandler?.Invoke(this);
        }
        private void btnReturnPage_MouseDown(object sender, MouseButtonEventArgs e)
        {
            CommonService.BookMode = BookModes.Normal;
            // Reopens the book at the page held in MainWindow.TmpPageNo.
            BookClicked?.Invoke(MainWindow.TmpPageNo);
        }
        private void grd_MouseEnter(object sender, MouseEventArgs e)
        {
        }
        private void grd_MouseLeave(object sender, MouseEventArgs e)
        {
        }

        private void txt_MouseEnter(object sender, MouseEventArgs e)
        {
            // The title is full strength while hovered and fades to 0.4 when the pointer leaves.
            txtTitle.Opacity = 1;
        }

        private void txt_MouseLeave(object sender, MouseEventArgs e)
        {
            txtTitle.Opacity = 0.4;
        }
        /// <summary>
        /// Adds the same amount to both sides. A negative value shrinks the element.
        /// </summary>
        private static void ZoomEffect(FrameworkElement element, int width)
        {
            element.Width += width;
            element.Height += width;
        }
        #endregion

        #endregion

        private void btnPrevious_OnMouseDown(object sender, MouseButtonEventArgs e)
        {
            // On part 0 the index stays put and the same part is drawn again.
            if (_currentPart > 0)
                _currentPart--;
            ShowPart(_currentPart);
        }

        private void btnNext_OnMouseDown(object sender, MouseButtonEventArgs e)
        {
            // Clamped to the last part. With a _partCount of 0 the index stays 0 and ShowPart
            // draws nothing.
            if (_currentPart < _partCount - 1)
                _currentPart++;
            ShowPart(_currentPart);
        }

        private void RememberLastPage_OnChecked(object sender, RoutedEventArgs e)
        {
            CommonService.BookMode = BookModes.Normal;
            // Opens the book at the page saved in the settings for this title, the same as
            // brdGoToLastPage_MouseDown.
            BookClicked?.Invoke(_bookSettings.LastPage);
        }

        private void brdGoToLastPage_MouseDown(object sender, MouseButtonEventArgs e)
        {
            CommonService.BookMode = BookModes.Normal;
            BookClicked?.Invoke(_bookSettings.LastPage);
        }
    }
}
