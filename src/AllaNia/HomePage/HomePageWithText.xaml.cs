/*
 * Builds a book's start screen: a paged area of unit tiles, a strip of extras buttons, and links
 * to the library, the last read page and the last visited page. The same control is reused for
 * each extras category: an extras button creates a new instance with that category's
 * BookContentType and places it over this one in grdSubSpecial, and that instance removes itself
 * through HomePageClosedEventHandler. The work starts in the Loaded handler, because tile sizes
 * come from the panels' ActualWidth and ActualHeight. Tiles are collected in _allContents and
 * shown six at a time by ShowPart. SetMouseEvents routes each click to a handler that raises
 * BookClicked or ActivityClicked, or opens a video, sound or flash card player over the page.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using AllaNia.Core.Models;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Services;
using AllaNia.Core.UserControls;
using AllaNia.UserControls;
using System.Reflection;
using System.Resources;
using System.Windows.Media;

namespace AllaNia.HomePage
{
    /// <summary>
    /// HomePageWithText.xaml etkileşim mantığı
    /// </summary>
    public partial class HomePageWithText
    {
        #region Fields

        /// <summary>
        /// Folder passed to every UnitControl, built as BaseBookDirectory plus Book\Units\, so
        /// BaseBookDirectory is expected to end with a path separator.
        /// </summary>
        private readonly string _unitsPath;
        /// <summary>
        /// Picks what HomePage_Loaded fills the page with: Unit loads the whole book, while
        /// Animations, Posters, Songs or FlashCards loads only that extras category's items.
        /// </summary>
        private readonly BookContentType _pageType;
        private readonly EnglishBookModel _bookContent;
        /// <summary>
        /// Every unit tile in load order. It is the source for paging: ShowPart copies a six-item
        /// window of this list into pnlContents.
        /// </summary>
        private readonly List<UnitControl> _allContents = new List<UnitControl>();
        /// <summary>
        /// Zero-based index of the page of tiles currently shown. The previous and next buttons
        /// keep it between 0 and _partCount - 1.
        /// </summary>
        private int _currentPart;
        /// <summary>
        /// Number of six-tile pages, rounded up when HomePage_Loaded runs.
        /// </summary>
        private int _partCount;
        private readonly BookModel _book;
        /// <summary>
        /// Tiles per page. It drives _partCount, the window in ShowPart, and whether pnlPager is
        /// shown.
        /// </summary>
        private const int ContentListCount = 6;
        /// <summary>
        /// Saved settings for this book, looked up by title. LastPage decides whether
        /// rememberLastPage is shown and where the last-page buttons navigate to.
        /// </summary>
        private readonly BookSettings _bookSettings;

        #endregion

        #region Events
        /// <summary>
        /// Raised with a page number when a unit tile, the return-page button or a last-page
        /// control asks to open the book. Each of these first sets CommonService.BookMode to
        /// Normal.
        /// </summary>
        public event BookClickedDelegate BookClicked;
        /// <summary>
        /// Raised with the activities of one poster and the activity that was clicked. A nested
        /// posters page forwards it to this page's subscribers.
        /// </summary>
        public event ActivityClickedDelegate ActivityClicked;
        public event VoidMethodDelegate ExamClicked;
        public event VoidMethodDelegate PresentationClicked;
        public event VoidMethodDelegate LibraryClicked;
        /// <summary>
        /// Raised with this instance when its return-home button is pressed, so that the parent
        /// page can remove it from its overlay grid.
        /// </summary>
        public event CloseObjectEventDelegate HomePageClosedEventHandler;
        #endregion

        #region Methods

        /// <summary>
        /// The home page.
        /// </summary>
        /// <param name="bookContent">
        /// The book content.
        /// </param>
        /// <param name="pageType"></param>
        public HomePageWithText(EnglishBookModel bookContent, BookContentType pageType = BookContentType.Unit)
        {
            // Any failure while building the control is shown as a message instead of being thrown
            // to the creator. In that case Loaded is not hooked and the page stays empty.
            try
            {
                this.InitializeComponent();
                _unitsPath = CommonService.Paths.BaseBookDirectory + @"Book\Units\";
                this._bookContent = bookContent;
                _pageType = pageType;
                // The null-conditional passes a null title when no book content was given, rather
                // than failing here.
                _bookSettings = new BookSettings().GetBookSettings(_bookContent?.Title);
                // Loading is deferred to Loaded because LoadUnits and LoadExtras size controls
                // from ActualWidth and ActualHeight, which are only set after layout.
                this.Loaded += this.HomePage_Loaded;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "","E396");
            }
        }

        /// <summary>
        /// The home page_ loaded.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void HomePage_Loaded(object sender, RoutedEventArgs e)
        {
            // The library shortcut only appears when there is more than one book to switch to.
            pnlLibrary.Visibility = Core.Models.Library.Books.Count > 1 ? Visibility.Visible : Visibility.Collapsed;
            // A LastPage of 0 means no saved position, so the resume control is hidden.
            rememberLastPage.Visibility = _bookSettings.LastPage != 0 ? Visibility.Visible : Visibility.Collapsed;
            LoadBookContents();
            switch (_pageType)
            {
                case BookContentType.Unit:
                    // The Unit page loads the units and the extras buttons, then jumps to the
                    // shared paging code below. The guard inside that code stops it from loading a
                    // category list as well.
                    LoadUnitsAndExtras();
                    goto case BookContentType.Extras;
                case BookContentType.Extras:
                case BookContentType.Animations:
                case BookContentType.Posters:
                case BookContentType.Songs:
                case BookContentType.FlashCards:
                    // Unit, reached through the goto, and Extras skip this block. Each
                    // single-category page shows that category's title and loads its items as
                    // tiles, with the category's own click handler.
                    if (_pageType != BookContentType.Unit && _pageType != BookContentType.Extras)
                    {
                        var extra = _bookContent.Extras?.FirstOrDefault(c => c.UnitType == _pageType);
                        txtTitle.Text = extra?.Title;
                        if (extra?.ExtrasContent != null)
                            LoadUnits(extra.ExtrasContent.OrderBy(c => c.Order), _pageType);
                    }
                    // Integer division rounded up: 14 tiles give 14 / 6 = 2, and 2 * 6 = 12 < 14
                    // raises it to 3 pages. No tiles give 0 pages.
                    _partCount = _allContents.Count / ContentListCount;
                    if (_partCount*ContentListCount < _allContents.Count)
                        _partCount++;
                    // Always starts on the first page. With no tiles, ShowPart(0) just leaves the
                    // panel empty.
                    ShowPart(0);
                    break;
                default:
                    // Any content type not listed above cannot be shown by this page.
                    throw new ArgumentOutOfRangeException();
            }
        }

        /// <summary>
        /// Fills the full-book page: unit tiles into _allContents, one extras button per extras
        /// category into pnlExtras, and the visibility of the return-page link and the pager.
        /// Errors are shown as a message box instead of being thrown.
        /// </summary>
        public void LoadUnitsAndExtras()
        {
            try
            {
                txtTitle.Text = _bookContent.Title;
                // Units are shown in their Order value, not in list order, so paging follows Order
                // as well.
                LoadUnits(_bookContent.Units.OrderBy(c => c.Order), BookContentType.Unit);
                // The extras buttons get BookContentType.Unit, so their clicks go to
                // OpenBook_MouseDown. That handler branches on the item's own UnitType to open the
                // matching category page.
                if (_bookContent.Extras != null && _bookContent.Extras.Any())
                    LoadExtras(_bookContent.Extras.OrderBy(c => c.Order), BookContentType.Unit);
                else
                    grdExtrasContainer.Visibility = Visibility.Collapsed;
                // The return link appears only when MainWindow.TmpPageNo holds a positive page
                // number; btnReturnPage_MouseDown opens that page.
                brdReturnPage.Visibility = MainWindow.TmpPageNo > 0
                    ? Visibility.Visible
                    : Visibility.Collapsed;
                // The pager is shown only when the tiles don't fit on one page, that is, when
                // there are more than six.
                pnlPager.Visibility = _allContents.Count > ContentListCount ? Visibility.Visible : Visibility.Collapsed;
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "HP", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// The load book contents.
        /// </summary>
        private void LoadBookContents()
        {
            #region Background

            // The background is read as raw bytes from the unit images resource. If the entry is
            // missing or not a byte array, the default background stays.
            var image = new ResourceManager(CommonService.Resources.UnitImagesResource, Assembly.GetExecutingAssembly()).GetObject("background.jpg") as byte[];
            if (image != null)
            {
                using (var ms = new MemoryStream(image))
                {
                    var bitmap = new BitmapImage();
                    bitmap.BeginInit();
                    // OnLoad decodes the whole image during EndInit, so the MemoryStream can be
                    // disposed when the using block ends while the bitmap stays usable.
                    bitmap.CacheOption = BitmapCacheOption.OnLoad;
                    bitmap.StreamSource = ms;
                    bitmap.EndInit();
                    imgHomePageBackground.ImageSource = bitmap;
                }
            }
            #endregion

            #region Units
            // Only the presence of the units resource as a byte array is checked here. Its
            // contents are not read in this method, and without it the application ends after the
            // error message.
            object jsonFile = new ResourceManager(CommonService.Resources.JsonResource, Assembly.GetExecutingAssembly()).GetObject("units.json");
            if (!(jsonFile is byte[]))
            {
                CommonService.ShowError("Uniteler Bulunamadı", "Hata", "", MessageBoxButton.OK, MessageBoxImage.Exclamation);
                Environment.Exit(0);
                Application.Current.Shutdown();
            }
            #endregion
        }

        /// <summary>
        /// The show part.
        /// </summary>
        /// <param name="partNo">
        /// The part no.
        /// </param>
        private void ShowPart(int partNo)
        {
            // Rebuilds the visible page. Example with 14 tiles and partNo 2: listFrom is 12,
            // listTo is 17 clamped to 13, so tiles 12 and 13 are shown. With no tiles, listTo
            // becomes -1 and nothing is added.
            pnlContents.Children.Clear();
            _currentPart = partNo;
            var listFrom = partNo * ContentListCount;
            var listTo = listFrom + ContentListCount - 1;
            if (listTo > _allContents.Count - 1)
                listTo = _allContents.Count - 1;
            for (var i = listFrom; i <= listTo; i++)
                pnlContents.Children.Add(_allContents[i]);
        }

        /// <summary>
        /// The load units.
        /// </summary>
        /// <param name="list">
        /// The list.
        /// </param>
        /// <param name="bookContentType"></param>
        /// <param name="first"></param>
        private void LoadUnits(IEnumerable<EnglsihBookContent> list, BookContentType bookContentType, bool first = true)
        {
            // Only the visible panel is cleared. Tiles from earlier calls stay in _allContents,
            // and the new tiles are appended after them.
            pnlContents.Children.Clear();

            foreach (var unit in list)
            {
                var unitControl = new UnitControl(unit, _unitsPath, false);
                // The ratio fits a 4-by-2 grid of the control's design size into the panel, and
                // only the height uses it. Example: a 1200x600 panel and a 300x200 tile give
                // min(1200/1200, 600/400) = 1, so the tile becomes 1200/3 - 30 = 370 wide and
                // stays 200 high.
                var resizeRatio = Math.Min(pnlContents.ActualWidth / (unitControl.Width * 4), pnlContents.ActualHeight / (unitControl.Height * 2));
                unitControl.Width = pnlContents.ActualWidth / 3 - 30;
                unitControl.Height *= resizeRatio;
                unitControl.Margin = new Thickness(2);
                // Hooks the click handler and sets IsEnabled from the item's data before the tile
                // is stored, so tiles without content appear disabled.
                SetMouseEvents(unitControl, unit, bookContentType, first);
                _allContents.Add(unitControl);
            }
        }

        /// <summary>
        /// The load extras.
        /// </summary>
        /// <param name="list">
        /// The list.
        /// </param>
        /// <param name="bookContentType"></param>
        /// <param name="first"></param>
        private void LoadExtras(IEnumerable<EnglsihBookContent> list, BookContentType bookContentType, bool first = true)
        {
            pnlExtras.Children.Clear();
            foreach (var unit in list)
            {
                var unitControl = new ExtrasButtonControl(unit);
                // Each button is scaled by one ratio so that it fits inside the extras container
                // while keeping its proportions.
                var resizeRatio = Math.Min(grdExtrasContainer.ActualWidth / unitControl.Width, grdExtrasContainer.ActualHeight / unitControl.Height);
                unitControl.Width *= resizeRatio;
                unitControl.Height *= resizeRatio;
                // The corner radius is scaled by the same ratio as the size, so the rounding still
                // looks the same on a resized button.
                unitControl.brdMain.CornerRadius = new CornerRadius(unitControl.brdMain.CornerRadius.TopLeft * resizeRatio);
                SetMouseEvents(unitControl, unit, bookContentType, first);
                pnlExtras.Children.Add(unitControl);
            }
        }

        /// <summary>
        /// The set mouse events.
        /// </summary>
        /// <param name="element">
        /// The elecment.
        /// </param>
        /// <param name="unit">
        /// The unit.
        /// </param>
        /// <param name="bookContentType"></param>
        /// <param name="first"></param>
        private void SetMouseEvents(UIElement element, EnglsihBookContent unit, BookContentType bookContentType, bool first = true)
        {
            // Chooses the click handler and the enabled state from the content type the list was
            // loaded for, not from the item itself. An item is disabled when the data its handler
            // needs is missing: a page number, a content path or an activity.
            switch (bookContentType)
            {
                case BookContentType.Unit:
                    element.MouseDown += this.OpenBook_MouseDown;
                    // A unit without a page number (0) has nothing to open, so its tile can't be
                    // clicked.
                    element.IsEnabled = unit.Page != 0;
                    break;
                case BookContentType.Animations:
                    element.MouseDown += this.OpenAnimation_MouseDown;
                    element.IsEnabled = !string.IsNullOrEmpty(unit.ContentPath);
                    break;
                case BookContentType.Posters:
                    // For posters, first chooses between the poster-unit handler, which needs
                    // ContentPath, and the single-poster handler, which needs an Activity.
                    if (first)
                    {
                        element.IsEnabled = !string.IsNullOrEmpty(unit.ContentPath);
                        element.MouseDown += this.OpenPosterUnits_MouseDown;
                    }
                    else
                    {
                        element.MouseDown += this.OpenPoster_MouseDown;
                        element.IsEnabled = unit.Activity != null;
                    }
                    break;
                case BookContentType.Songs:
                    element.MouseDown += this.OpenSong_MouseDown;
                    element.IsEnabled = !string.IsNullOrEmpty(unit.ContentPath);
                    break;
                case BookContentType.FlashCards:
                    element.MouseDown += this.OpenFlashCard_MouseDown;
                    element.IsEnabled = !string.IsNullOrEmpty(unit.ContentPath);
                    break;
                case BookContentType.Extras:
                    // Extras items get no handler here and keep their enabled state.
                    break;
                default:
                    throw new ArgumentOutOfRangeException(nameof(bookContentType), bookContentType, null);
            }
        }

        /// <summary>
        /// The scrll page_ value changed.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void scrllPage_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
        }

        /// <summary>
        /// The open book_ mouse down.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void OpenBook_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Every tile and button handler expects the clicked element's Tag to hold its
            // EnglsihBookContent, and the casts throw if it doesn't.
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            switch (unit.UnitType)
            {
                // A real unit opens the book at its page. The other cases are extras buttons,
                // which open a category page.
                case BookContentType.Unit:
                    CommonService.BookMode = BookModes.Normal;
                    BookClicked?.Invoke(unit.Page);
                    break;
                case BookContentType.Animations:
                {
                    // The nested page is created from the same book content and shown above this
                    // one in grdSubSpecial. Its return-home button removes it through the handler
                    // subscribed here.
                    var specialHomePage = new HomePageWithText(_bookContent, BookContentType.Animations);
                    specialHomePage.HomePageClosedEventHandler += specialHomePage_SpecialHomePageClosedEventHandler;
                    grdSubSpecial.Children.Add(specialHomePage);
                    break;
                }
                case BookContentType.Posters:
                {
                    var specialHomePage = new HomePageWithText(_bookContent, BookContentType.Posters);
                    specialHomePage.HomePageClosedEventHandler += specialHomePage_SpecialHomePageClosedEventHandler;
                    // This subscribes the delegate value ActivityClicked has at this moment, so a
                    // handler added to this page later is not passed on to the posters page.
                    specialHomePage.ActivityClicked += ActivityClicked;
                    grdSubSpecial.Children.Add(specialHomePage);
                    break;
                }
                case BookContentType.Songs:
                {
                    var specialHomePage = new HomePageWithText(_bookContent, BookContentType.Songs);
                    specialHomePage.HomePageClosedEventHandler += specialHomePage_SpecialHomePageClosedEventHandler;
                    grdSubSpecial.Children.Add(specialHomePage);
                    break;
                }
                case BookContentType.FlashCards:
                {
                    var specialHomePage = new HomePageWithText(_bookContent, BookContentType.FlashCards);
                    specialHomePage.HomePageClosedEventHandler += specialHomePage_SpecialHomePageClosedEventHandler;
                    grdSubSpecial.Children.Add(specialHomePage);
                    break;
                }
                default:
                    // An extras item whose type has no category page ends up here.
                    throw new ArgumentOutOfRangeException();
            }
        }

        /// <summary>
        /// The open animation_ mouse down.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void OpenAnimation_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            if (string.IsNullOrEmpty(unit.ContentPath)) return;
            // The file name is built from ContentPath: a ContentPath of x becomes
            // BaseBookDirectory + Book\video\x.mp4.
            var path = CommonService.Paths.BaseBookDirectory + @"Book\video\" + unit.ContentPath + ".mp4";
            if (!File.Exists(path))
            {
                CommonService.ShowError("Not Found", "Hata", "", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
            // Whatever is in the overlay grid is removed first, so the player is the only overlay.
            // Closing the player leads to activity_ClosedEventHandler.
            grdSubSpecial.Children?.Clear();
            var vp = new VideoPlayer(path, false);
            vp.VideoPlayerClosedEventHandler += activity_ClosedEventHandler;
            // The player is given the overlay's current size, so it covers the page.
            vp.Width = grdSubSpecial.ActualWidth;
            vp.Height = grdSubSpecial.ActualHeight;
            grdSubSpecial.Children.Add(vp);
        }

        /// <summary>
        /// The open song_ mouse down.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void OpenSong_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            if (!string.IsNullOrEmpty(unit.ContentPath))
            {
                // Same naming scheme as the videos, with the Book\Sound\ folder and an .mp3
                // extension.
                var path = CommonService.Paths.BaseBookDirectory + @"Book\Sound\" + unit.ContentPath + ".mp3";
                if (!File.Exists(path))
                {
                    CommonService.ShowError("Not Found", "Hata", "", MessageBoxButton.OK, MessageBoxImage.Exclamation);
                }
                grdSubSpecial.Children?.Clear();
                var soundPlayer = new SoundPlayer(path, true);
                soundPlayer.SoundPlayerClosedEventHandler += activity_ClosedEventHandler;
                soundPlayer.Width = grdSubSpecial.ActualWidth;
                soundPlayer.Height = grdSubSpecial.ActualHeight;
                grdSubSpecial.Children.Add(soundPlayer);
            }
        }

        /// <summary>
        /// The open poster units_ mouse down.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void OpenPosterUnits_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            // The title is set from the extras category matching this page's type, and the extras
            // strip is hidden.
            txtTitle.Text = _bookContent.Extras.FirstOrDefault(c => c.UnitType == _pageType)?.Title;
            grdExtrasContainer.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// The open poster_ mouse down.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void OpenPoster_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            // The clicked item is matched to its poster entry by UnitNo. If there is no posters
            // category or no matching entry, the click does nothing.
            var posters = _bookContent.Extras.FirstOrDefault(c => c.UnitType == BookContentType.Posters);
            var poster = posters?.ExtrasContent.FirstOrDefault(c => c.UnitNo == unit.UnitNo);
            if (poster == null) return;
            // Entries without an activity are skipped, so the list holds only real activities.
            // Together with the clicked activity, it lets the receiver know where to start in the
            // list.
            var list = poster.ExtrasContent.Where(c => c.Activity != null).Select(c => c.Activity).ToList();
            ActivityClicked?.Invoke(list, unit.Activity);
        }

        /// <summary>
        /// The open flash card_ mouse down.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void OpenFlashCard_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            var flashCards = _bookContent.Extras.FirstOrDefault(c => c.UnitType == BookContentType.FlashCards);
            if (flashCards == null) return;
            // Every card path in the category is passed along with the clicked card, so the
            // FlashCard control can move between all cards.
            var flashCardList = flashCards.ExtrasContent.Where(c => c.ContentPath != null).Select(c => c.ContentPath).ToList();
            if (!string.IsNullOrEmpty(unit.ContentPath))
            {
                var flashCard = new FlashCard(unit.ContentPath,false, flashCardList)
                {
                    Width = grdSubSpecial.ActualWidth,
                    Height = grdSubSpecial.ActualHeight
                };
                flashCard.FlashCardClosedEventHandler += activity_ClosedEventHandler;
                grdSubSpecial.Children.Add(flashCard);
            }
        }

        /// <summary>
        /// The activity_ closed event handler.
        /// </summary>
        /// <param name="userControl">
        /// The user control.
        /// </param>
        private void activity_ClosedEventHandler(UserControl userControl)
        {
            // Closing any player removes that player from the overlay and resets the shared
            // activity flags.
            grdSubSpecial.Children.Remove(userControl);
            CloseActivity();
        }

        private void CloseActivity()
        {
            try
            {
                // Puts CommonService back in its state with no activity open. Any failure while
                // setting these flags is ignored, so closing never throws.
                CommonService.PageNoCanBeEntered = true;
                CommonService.ActivityIsShowing = false;
            }
            catch (Exception)
            {
                // ignored
            }
        }
        /// <summary>
        /// The special home page_ special home page closed event handler.
        /// </summary>
        /// <param name="userControl">
        /// The user control.
        /// </param>
        private void specialHomePage_SpecialHomePageClosedEventHandler(UserControl userControl)
        {
            // A nested category page removes itself from the overlay when its return-home button
            // is pressed.
            grdSubSpecial.Children.Remove(userControl);
        }

        /// <summary>
        /// The pn l_ library_ mouse enter.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void pnlLibrary_MouseEnter(object sender, MouseEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            // Grows the library button by 5 on hover. MouseLeave subtracts the same amount, so one
            // enter and leave pair returns it to its starting size.
            pnlLibrary.Width += 5;
            pnlLibrary.Height += 5;
        }

        /// <summary>
        /// The pn l_ library_ mouse leave.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void pnlLibrary_MouseLeave(object sender, MouseEventArgs e)
        {
            pnlLibrary.Width -= 5;
            pnlLibrary.Height -= 5;
        }

        /// <summary>
        /// The brd library_ mouse down.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void brdLibrary_MouseDown(object sender, MouseButtonEventArgs e)
        {
            LibraryClicked?.Invoke();
        }

        /// <summary>
        /// The brd close MouseDown.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void brdClose_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Ends the process at once after the user confirms. Answering No leaves the page
            // unchanged.
            if (CommonService.ShowMessage(Core.Properties.Resources.allania_quitapplicationmessage, "AllaNia", MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
            {
                Environment.Exit(0);
            }
        }

        /// <summary>
        /// The btn return home_ mouse down.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void btnReturnHome_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // On a nested category page, the parent removes this instance from its overlay.
            // Whoever hosts the top-level page decides what happens there.
            HomePageClosedEventHandler?.Invoke(this);
        }

        private void btnReturnPage_MouseDown(object sender, MouseButtonEventArgs e)
        {
            CommonService.BookMode = BookModes.Normal;
            // Opens the page saved in MainWindow.TmpPageNo. The link is visible only when that
            // value is positive.
            BookClicked?.Invoke(MainWindow.TmpPageNo);
        }

        /// <summary>
        /// The grd_ mouse enter.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void grd_MouseEnter(object sender, MouseEventArgs e)
        {

        }
        /// <summary>
        ///  The grd_ mouse leave.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void grd_MouseLeave(object sender, MouseEventArgs e)
        {
        }

        /// <summary>
        /// The txt_ mouse enter.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void txt_MouseEnter(object sender, MouseEventArgs e)
        {
            // The title is faded to 0.4 opacity when the pointer leaves and shown fully while it
            // is over the text.
            txtTitle.Opacity = 1;
        }
        /// <summary>
        /// The txt_ mouse leave.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void txt_MouseLeave(object sender, MouseEventArgs e)
        {
            txtTitle.Opacity = 0.4;
        }

        /// <summary>
        /// The zoom effect.
        /// </summary>
        /// <param name="element">
        /// The element.
        /// </param>
        /// <param name="width">
        /// The width.
        /// </param>
        private static void ZoomEffect(FrameworkElement element, int width)
        {
            // Adds the same amount to both dimensions, so a negative value shrinks the element.
            element.Width += width;
            element.Height += width;
        }

        #endregion

        private void btnPrevious_OnMouseDown(object sender, MouseButtonEventArgs e)
        {
            // Stops at the first page and still redraws the current one, so pressing previous
            // there changes nothing.
            if (_currentPart > 0)
                _currentPart--;
            ShowPart(_currentPart);
        }

        private void btnNext_OnMouseDown(object sender, MouseButtonEventArgs e)
        {
            // Stops at the last page. With no tiles, _partCount - 1 is -1, so the index stays at
            // 0.
            if (_currentPart < _partCount-1)
                _currentPart++;
            ShowPart(_currentPart);
        }

        /// <summary>
        /// The remember last page_ on checked.
        /// </summary>
        /// <param name="sender">
        /// The sender.
        /// </param>
        /// <param name="e">
        /// The e.
        /// </param>
        private void RememberLastPage_OnChecked(object sender, RoutedEventArgs e)
        {
            // Opens the saved last page. The control is visible only when LastPage is not 0.
            CommonService.BookMode = BookModes.Normal;
            BookClicked?.Invoke(_bookSettings.LastPage);
        }

        private void brdGoToLastPage_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Same navigation as RememberLastPage_OnChecked, started by a mouse press on the
            // border.
            CommonService.BookMode = BookModes.Normal;
            BookClicked?.Invoke(_bookSettings.LastPage);
        }
    }
}
