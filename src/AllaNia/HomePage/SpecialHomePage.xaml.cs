/*
 * Shows a book's units, or one category of extras, as tiles paged ten at a time, and routes tile
 * clicks to book pages, nested category pages, players or activity lists. On Loaded the page loads
 * its background, checks that the units resource exists and shows the publisher logo. It then
 * builds tiles through FillUnites or FillExtras according to the page type, computes the page
 * count and shows page 0. Unit and category tiles are collected in _allContents and activity tiles
 * in _allActivityUserControls, and ShowPart pages through the activity list once it holds
 * anything. Child pages and players placed in grdSubSpecial are removed when they raise their
 * close events.
 */
using System;
using System.Collections.Generic;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Properties;
using AllaNia.Core.Services;
using AllaNia.Core.UserControls;
using AllaNia.UserControls;
using ActivityType = AllaNia.Enums.ActivityType;
using Image = System.Windows.Controls.Image;
using Resources = AllaNia.Core.Properties.Resources;

namespace AllaNia.HomePage
{
    /// <summary>
    /// Interaction logic for SpecialHomePage.xaml
    /// </summary>
    public partial class SpecialHomePage
    {
        /// <summary>
        /// Built once in the constructor and passed to every UnitUserControl and
        /// ActivityUserControl created here.
        /// </summary>
        private readonly string _unitsPath;
        private readonly BookContentType _pageType;
        /// <summary>
        /// Tiles built by LoadUnits. ShowPart pages through this list only while
        /// _allActivityUserControls is empty.
        /// </summary>
        private readonly List<UnitUserControl> _allContents = new List<UnitUserControl>();
        /// <summary>
        /// Activity tiles appended by LoadActivities. Nothing in this file removes them, so after
        /// the first activity load ShowPart always pages this list.
        /// </summary>
        private readonly List<ActivityUserControl> _allActivityUserControls = new List<ActivityUserControl>();

        private readonly EnglishBookModel _bookContent;
        private readonly BookModel _book;

        /// <summary>
        /// Zero-based index of the page on screen. _partCount is the total number of pages,
        /// recomputed whenever the tile list is rebuilt.
        /// </summary>
        private int _currentPart;
        private int _partCount;
        /// <summary>
        /// Tiles per page. ShowPart computes the last index as start + 9, which agrees with this
        /// value of 10.
        /// </summary>
        private const int ContentListCount = 10;

        #region Events

        /// <summary>
        /// These events are raised to the hosting window: BookClicked carries a page number,
        /// ActivityClicked carries the sibling activities plus the clicked one, and the two
        /// CloseObject events carry this page so its parent can remove it.
        /// </summary>
        public event BookClickedDelegate BookClicked;
        public event ActivityClickedDelegate ActivityClicked;
        public event ActivityClickedWithCloseEventDelegate ActivityClickedWithClose;
        public event CloseObjectEventDelegate BackButtonMouseDown;
        public event VoidMethodDelegate ExamClicked;
        public event VoidMethodDelegate PresentationClicked;
        public event VoidMethodDelegate LibraryClicked;
        public event CloseObjectEventDelegate SpecialHomePageClosedEventHandler;

        #endregion

        /// <summary>
        /// Tiles are built in the Loaded handler, not here, because LoadUnits and LoadExtras scale
        /// by the containers' ActualWidth and ActualHeight, which stay zero until the first layout
        /// pass.
        /// </summary>
        public SpecialHomePage(BookModel book, BookContentType pageType = BookContentType.Unit)
        {
            try
            {
                InitializeComponent();
                // The trailing backslash lets file names be appended directly to this folder.
                _unitsPath = CommonService.Paths.BaseBookDirectory + @"Book\Units\";
                _book = book;
                _bookContent = book.Content;
                _pageType = pageType;
                Loaded += EnglishHomePage_Loaded;
            }

            catch (Exception ex)
            {
                // If InitializeComponent throws, the Loaded handler is never attached, so the page
                // shows no tiles.
                CommonService.ShowMessage(ex.Message, "", "E396");
            }
        }

        private void EnglishHomePage_Loaded(object sender, RoutedEventArgs e)
        {
            // The library button appears only when the library holds more than one book.
            if (Core.Models.Library.Books.Count > 1)
                pnlLibrary.Visibility = Visibility.Visible;
            else
                pnlLibrary.Visibility = Visibility.Collapsed;

            LoadBookContents();
            ShowPublisherLogo();
            // Unit builds the unit list and the four extras categories build that category's list.
            // Any other page type builds nothing and leaves _allContents empty.
            switch (_pageType)
            {
                case BookContentType.Unit:
                   
                    FillUnites();
                    break;

                case BookContentType.Animations:
                case BookContentType.Posters:
                case BookContentType.Songs:
                case BookContentType.FlashCards:
                   
                    FillExtras();
                    break;
            }

            // Ceiling division. For 23 tiles, 23/10 = 2, and 2*10 < 23 raises it to 3 pages. For
            // 20 tiles the result stays 2. For 0 tiles it is 0, and ShowPart(0) then shows no
            // tiles with the text "1 / 0".
            _partCount = _allContents.Count / ContentListCount;
            if (_partCount * ContentListCount < _allContents.Count)
                _partCount++;
            ShowPart(0);
        }

        /// <summary>
        /// Works like FillUnites but passes Extras to LoadExtras and bases the pager only on
        /// _allContents. The type passed to LoadExtras matters only for the exception, because
        /// handlers are chosen from each item's own UnitType.
        /// </summary>
        public void LoadUnitsAndExtras()
        {
            try
            {
                txtTitle.Text = _bookContent.Title;
                LoadUnits(_bookContent.Units.OrderBy(c => c.Order), BookContentType.Unit);
                if (_bookContent.Extras != null && _bookContent.Extras.Any())
                {
                    LoadExtras(_bookContent.Extras.OrderBy(c => c.Order), BookContentType.Extras);
                }
                else
                    brdExtrasContainer.Visibility = Visibility.Hidden;

                // The return-to-page button is shown only when MainWindow.TmpPageNo holds a page
                // number above zero.
                brdReturnPage.Visibility = MainWindow.TmpPageNo > 0 ? Visibility.Visible : Visibility.Collapsed;
                pnlPager.Visibility = _allContents.Count > ContentListCount ? Visibility.Visible : Visibility.Collapsed;
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "HP");
            }
        }

        /// <summary>
        /// With a 1000x800 board, the units container becomes 800x640 and the extras container
        /// 300x480.
        /// </summary>
        private void SetDimensions()
        {
            brdunitesContainer.Width = MainWindow.BoardWidth * .8;
            brdunitesContainer.Height = MainWindow.BoardHeight * .8;
            brdExtrasContainer.Width = MainWindow.BoardWidth * .30;
            brdExtrasContainer.Height = MainWindow.BoardHeight * .6;
        }

        /// <summary>
        /// Units go through LoadUnits into _allContents and are paged. Extras are added directly to
        /// pnlExtras, all at once and unpaged. When the book has no extras, their border is hidden.
        /// </summary>
        public void FillUnites()
        {
            try
            {
                txtTitle.Text = _bookContent.Title;
                LoadUnits(_bookContent.Units.OrderBy(c => c.Order), BookContentType.Unit);
                if (_bookContent.Extras != null && _bookContent.Extras.Any())
                {
                    // This Unit argument reaches only the exception in SetMouseEvents. Each extra
                    // gets handlers for its own UnitType.
                    LoadExtras(_bookContent.Extras.OrderBy(c => c.Order), BookContentType.Unit);
                }
                else
                    brdExtrasContainer.Visibility = Visibility.Hidden;

                brdReturnPage.Visibility = MainWindow.TmpPageNo > 0 ? Visibility.Visible : Visibility.Collapsed;
                // The pager is shown only when one of the two tile lists exceeds a single page.
                pnlPager.Visibility = _allContents.Count > ContentListCount || _allActivityUserControls.Count > ContentListCount ? Visibility.Visible : Visibility.Collapsed;
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "SH");
            }
        }

        /// <summary>
        /// Uses the first extras group whose UnitType equals this page's type, and its
        /// ExtrasContent become the tiles. When no group matches, LoadUnits receives null, and the
        /// resulting exception is caught and shown.
        /// </summary>
        public void FillExtras()
        {
            try
            {
                txtTitle.Text = _bookContent.Extras.FirstOrDefault(c => c.UnitType == _pageType)?.Title;
                var tempExtras =
                    _bookContent.Extras.FirstOrDefault(c => c.UnitType == _pageType);

                LoadUnits(tempExtras?.ExtrasContent.OrderBy(c => c.Order), _pageType);

                brdExtrasContainer.Visibility = Visibility.Hidden;
                // The return button on a category page raises SpecialHomePageClosedEventHandler,
                // which the parent page handles by removing this page from its grdSubSpecial.
                brdReturnPage.MouseDown += btnReturnHome_MouseDown;
                brdReturnPage.Visibility = Visibility.Visible;
                pnlPager.Visibility = _allContents.Count > ContentListCount || _allActivityUserControls.Count > ContentListCount ? Visibility.Visible : Visibility.Collapsed;
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "SH");
            }
        }

        private void LoadBookContents()
        {
            if (new ResourceManager(CommonService.Resources.UnitImagesResource, Assembly.GetExecutingAssembly()).GetObject("background.jpg") is byte[] imageData)
            {
                using (var stream = new MemoryStream(imageData))
                {
                    BitmapImage image = new BitmapImage();
                    image.BeginInit();
                    // OnLoad makes EndInit read the whole stream, so the MemoryStream can be
                    // disposed when the using block ends without losing the image.
                    image.CacheOption = BitmapCacheOption.OnLoad;
                    image.StreamSource = stream;
                    image.EndInit();
                    specialBackground.ImageSource = image;
                }
            }

            // The units.json bytes are only checked for presence here, not parsed. If they are
            // missing, an error is shown and the process ends through Environment.Exit.
            var unitsData =
                new ResourceManager(CommonService.Resources.JsonResource, Assembly.GetExecutingAssembly())
                    .GetObject("units.json") as byte[];
            if (unitsData is null)
            {
                CommonService.ShowError("Uniteler Bulunamadı", "Hata", "");
                Environment.Exit(0);
                Application.Current.Shutdown();
            }
        }

        /// <summary>
        /// Builds one UnitUserControl per item, sizes it, chooses its click handler from its
        /// UnitType and appends it to _allContents. The tiles are not placed on screen here:
        /// pnlContents is cleared, and ShowPart fills it afterwards. _allContents is not cleared,
        /// so repeated calls append.
        /// </summary>
        private void LoadUnits(IEnumerable<EnglsihBookContent> list, BookContentType bookContentType)
        {
            pnlContents.Children.Clear();
            foreach (EnglsihBookContent unit in list)
            {
                var existsActivity = true;
                // A coefficient of zero becomes 1. Any nonzero value, negative ones included, is
                // used as given.
                var coef = Math.Abs(unit.Coefficient) > 0 ? unit.Coefficient : 1;
                var unitUserControl = new UnitUserControl(unit, _unitsPath);

                var imageWidth = Math.Abs(unit.ImageWidth) > 0 ? unit.ImageWidth : _bookContent.ImageWidth;
                var imageHeight = Math.Abs(unit.ImageHeight) > 0 ? unit.ImageHeight : _bookContent.ImageHeight;

                // Text size falls back from the unit's value to the book's value, and then to the
                // image size.
                var textWidth = Math.Abs(unit.TextWidth) > 0 ? unit.TextWidth :
                    Math.Abs(_bookContent.TextWidth) > 0 ? _bookContent.TextWidth : imageWidth;

                var textHeight = Math.Abs(unit.TextHeight) > 0 ? unit.TextHeight :
                    Math.Abs(_bookContent.TextHeight) > 0 ? _bookContent.TextHeight : imageHeight;


                // Worked example: with a 1200x900 container and a 200x150 image, the options are
                // 1200/(150*6) = 1.333 and 900/(200*6) = 0.75. The minimum gives scale 0.75, so
                // with coef 1 the image grid is 150x112.5.
                var scale = Math.Min(brdunitesContainer.ActualWidth / (imageHeight * 6),
                    brdunitesContainer.ActualHeight / (imageWidth * 6));

                // Each dimension is clamped to the container, so a large coefficient cannot make a
                // tile wider or taller than the container.
                unitUserControl.ImageGridWidth = Math.Min(imageWidth * scale * coef, brdunitesContainer.ActualWidth);
                unitUserControl.ImageGridHeight = Math.Min(imageHeight * scale * coef, brdunitesContainer.ActualHeight);
                unitUserControl.TxtWidth = Math.Min(textWidth * scale * coef, brdunitesContainer.ActualWidth);
                unitUserControl.TxtHeight = Math.Min(textHeight * scale * coef, brdunitesContainer.ActualHeight);
                // These multiply whatever Width and Height the control has after construction.
                unitUserControl.Width = unitUserControl.Width * scale;
                unitUserControl.Height = unitUserControl.Height * scale;

                unitUserControl.Margin = new Thickness(2);


                switch (unit.UnitType)
                {
                    case BookContentType.Unit:
                        unitUserControl.MouseDown += OpenBook_MouseDown;
                        // A unit tile whose Page is 0 is disabled, so it cannot raise BookClicked
                        // with page 0.
                        if (unit.UnitType == BookContentType.Unit)
                            unitUserControl.IsEnabled = unit.Page != 0;
                        break;
                    case BookContentType.Animations:
                    case BookContentType.Posters:
                    case BookContentType.Songs:
                    case BookContentType.FlashCards:
                        {
                            // A category tile is kept only if the book has at least one activity
                            // with the same UnitNo and ActivityType. Otherwise existsActivity
                            // becomes false and the tile is dropped. An animation tile with UnitNo
                            // 0 opens a nested category page; every other kept tile loads its
                            // activity list.
                            var exist = _book.BookActivities.Where(c => c.UnitNo == unit.UnitNo && c.ActivityType == unit.ActivityType).Any();

                            if (exist)
                            {
                                if (unit.UnitNo != 0 || unit.ActivityType != ActivityType.AnimationActivity)
                                    unitUserControl.MouseDown += LoadActivities_MouseDown;

                                else
                                    unitUserControl.MouseDown += OpenBook_MouseDown; ;
                            }

                            else
                                existsActivity = false;

                            }
                        break;
                    case BookContentType.Extras:
                        unitUserControl.MouseDown += LoadActivities_MouseDown;
                        break;
                    default:
                        // Any other UnitType throws. The exception reports the bookContentType
                        // argument as its value.
                        throw new ArgumentOutOfRangeException(nameof(bookContentType), bookContentType, null);
                }

                if (existsActivity)
                    _allContents.Add(unitUserControl);
            }
        }

        /// <summary>
        /// Sizes tiles the same way as LoadUnits but divides by the book's Rows instead of 6. Tiles
        /// go straight into pnlExtras with no activity-existence filter, and handlers are chosen by
        /// SetMouseEvents.
        /// </summary>
        private void LoadExtras(IEnumerable<EnglsihBookContent> list, BookContentType bookContentType)
        {
            pnlExtras.Children.Clear();
            foreach (var unit in list)
            {
                var coef = Math.Abs(unit.Coefficient) > 0 ? unit.Coefficient : 1;
                var unitUserControl = new UnitUserControl(unit, _unitsPath);

                var imageWidth = Math.Abs(unit.ImageWidth) > 0 ? unit.ImageWidth : _bookContent.ImageWidth;
                var imageHeight = Math.Abs(unit.ImageHeight) > 0 ? unit.ImageHeight : _bookContent.ImageHeight;

                var textWidth = Math.Abs(unit.TextWidth) > 0 ? unit.TextWidth :
                    Math.Abs(_bookContent.TextWidth) > 0 ? _bookContent.TextWidth : imageWidth;

                var textHeight = Math.Abs(unit.TextHeight) > 0 ? unit.TextHeight :
                    Math.Abs(_bookContent.TextHeight) > 0 ? _bookContent.TextHeight : imageHeight;


                // With Rows 3, a 300x480 container and a 100x100 image, the options are 300/300 =
                // 1 and 480/300 = 1.6, so scale is 1.
                var scale = Math.Min(brdExtrasContainer.ActualWidth / (imageHeight * _bookContent.Rows),
                    brdExtrasContainer.ActualHeight / (imageWidth * _bookContent.Rows));

                unitUserControl.ImageGridWidth = Math.Min(imageWidth * scale * coef, brdExtrasContainer.ActualWidth);
                unitUserControl.ImageGridHeight = Math.Min(imageHeight * scale * coef, brdExtrasContainer.ActualHeight);
                unitUserControl.TxtWidth = Math.Min(textWidth * scale * coef, brdExtrasContainer.ActualWidth);
                unitUserControl.TxtHeight = Math.Min(textHeight * scale * coef, brdExtrasContainer.ActualHeight);
                unitUserControl.Width = unitUserControl.Width * scale;
                unitUserControl.Height = unitUserControl.Height * scale;

                unitUserControl.Margin = new Thickness(2);

                SetMouseEvents(unitUserControl, unit, bookContentType);

                pnlExtras.Children.Add(unitUserControl);
            }
        }

        /// <summary>
        /// Uses the same handler choice as the switch in LoadUnits but without checking that
        /// matching activities exist.
        /// </summary>
        private void SetMouseEvents(UIElement element, EnglsihBookContent unit, BookContentType bookContentType)
        {
            switch (unit.UnitType)
            {
                case BookContentType.Unit:
                    element.MouseDown += OpenBook_MouseDown;
                    if (unit.UnitType == BookContentType.Unit)
                        element.IsEnabled = unit.Page != 0;
                    break;
                case BookContentType.Animations:
                case BookContentType.Posters:
                case BookContentType.Songs:
                case BookContentType.FlashCards:
                    {
                        if (unit.UnitNo != 0 || unit.ActivityType != ActivityType.AnimationActivity)
                            element.MouseDown += LoadActivities_MouseDown;
                        else
                            element.MouseDown += OpenBook_MouseDown;
                    }
                    break;
                case BookContentType.Extras:
                    element.MouseDown += LoadActivities_MouseDown;
                    break;
                default:
                    throw new ArgumentOutOfRangeException(nameof(bookContentType), bookContentType, null);
            }
        }

        /// <summary>
        /// Activity tiles use a fixed nominal 300x400 size. For example, with a 1200x900 container
        /// and Rows 2, the options are 1200/800 = 1.5 and 900/600 = 1.5, which gives an image grid
        /// of 450x600. The tiles are only appended to _allActivityUserControls; the caller's
        /// ShowPart puts them on screen.
        /// </summary>
        private void LoadActivities(IEnumerable<ActivityModel> list, double containerWidth, double containerHeight)
        {
            pnlContents.Children.Clear();
            const int maxHorizontalUnits = 300;
            const int maxVerticalUnits = 400;

            foreach (var item in list)
            {
                var coef = 1;
                var activityUserControl = new ActivityUserControl(item, _unitsPath);

                var scale = Math.Min(containerWidth / (maxVerticalUnits * _bookContent.Rows),
                    containerHeight / (maxHorizontalUnits * _bookContent.Rows));

                activityUserControl.ImageGridWidth = Math.Min(maxHorizontalUnits * scale * coef, containerWidth);
                activityUserControl.ImageGridHeight = Math.Min(maxVerticalUnits * scale * coef, containerHeight);

                activityUserControl.MouseDown += OpenActivity_MouseDown;

                activityUserControl.Margin = new Thickness(10);

                _allActivityUserControls.Add(activityUserControl);
            }

            pnlPager.Visibility = _allContents.Count > ContentListCount || _allActivityUserControls.Count > ContentListCount ? Visibility.Visible : Visibility.Collapsed;
        }

        /// <summary>
        /// Uses the same sizing as LoadActivities, but places every tile in a new WrapPanel laid
        /// out by the book's Orientation, unpaged. The caller makes this panel the container's
        /// child.
        /// </summary>
        private WrapPanel GetFilledActivityGrid(IEnumerable<ActivityModel> list, double containerWidth,
            double containerHeight)
        {
            // Materializes the query once, so the BookActivities filter is not re-run during
            // enumeration.
            list = list.ToList();
            var wrapPannel = new WrapPanel
            {
                HorizontalAlignment = HorizontalAlignment.Center,
                VerticalAlignment = VerticalAlignment.Center,
                Orientation = _bookContent.Orientation,
            };

            const int maxHorizontalUnits = 300;
            const int maxVerticalUnits = 400;


            foreach (var item in list)
            {
                var coef = 1;
                var activityUserControl = new ActivityUserControl(item, _unitsPath);

                var scale = Math.Min(containerWidth / (maxVerticalUnits * _bookContent.Rows),
                    containerHeight / (maxHorizontalUnits * _bookContent.Rows));

                activityUserControl.ImageGridWidth = Math.Min(maxHorizontalUnits * scale * coef, containerWidth);
                activityUserControl.ImageGridHeight = Math.Min(maxVerticalUnits * scale * coef, containerHeight);

                activityUserControl.MouseDown += OpenActivity_MouseDown;

                activityUserControl.Margin = new Thickness(10);

                wrapPannel.Children.Add(activityUserControl);
            }


            return wrapPannel;
        }

        /// <summary>
        /// The sender's Tag must be an EnglsihBookContent, or the cast throws. A unit tile switches
        /// the book to normal mode and raises BookClicked with its page. A category tile opens a
        /// nested SpecialHomePage for that category over this one.
        /// </summary>
        private void OpenBook_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            switch (unit.UnitType)
            {
                case BookContentType.Unit:
                    CommonService.BookMode = BookModes.Normal;
                    BookClicked?.Invoke(unit.Page);
                    break;
                case BookContentType.Animations:
                case BookContentType.Posters:
                case BookContentType.Songs:
                case BookContentType.FlashCards:
                    var specialHomePage = new SpecialHomePage(_book, unit.UnitType);
                    specialHomePage.SpecialHomePageClosedEventHandler += specialHomePage_SpecialHomePageClosedEventHandler;
                    specialHomePage.BackButtonMouseDown += homePage_BackButtonMouseDown;
                    // This subscribes the delegate that ActivityClicked holds at this moment, so
                    // handlers added to this page later do not receive the nested page's clicks.
                    specialHomePage.ActivityClicked += ActivityClicked;
                    grdSubSpecial.Children.Add(specialHomePage);
                    break;
                default:
                    throw new ArgumentOutOfRangeException();
            }
        }

        private void OpenAnimation_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            if (!string.IsNullOrEmpty(unit.ContentPath))
            {
                // The path is built as Book\video\ under the base directory plus ContentPath plus
                // ".mp4". A missing file is reported, and the player is still created with that
                // path.
                var pathOfFile = CommonService.Paths.BaseBookDirectory + $@"Book\video\" + unit.ContentPath + ".mp4";
                if (!File.Exists(pathOfFile))
                    CommonService.ShowError("Not Found", "Hata", "");

                // Clearing grdSubSpecial first makes the player its only child, sized to fill the
                // grid.
                grdSubSpecial.Children?.Clear();
                var videoPlayerUc = new VideoPlayer(pathOfFile, false);
                videoPlayerUc.VideoPlayerClosedEventHandler += activity_ClosedEventHandler;
             
                videoPlayerUc.Width = grdSubSpecial.ActualWidth;
                videoPlayerUc.Height = grdSubSpecial.ActualHeight;
                grdSubSpecial.Children.Add(videoPlayerUc);
            }
        }

        private void OpenSong_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            if (!string.IsNullOrEmpty(unit.ContentPath))
            {
                // Same flow as OpenAnimation_MouseDown, using Book\Sound\ and ".mp3" with a
                // SoundPlayer.
                var pathOfFile = CommonService.Paths.BaseBookDirectory + $@"Book\Sound\" + unit.ContentPath + ".mp3";
                if (!File.Exists(pathOfFile))
                    CommonService.ShowError("Not Found", "Hata", "");

                grdSubSpecial.Children?.Clear();
                var soundPlayerUc = new SoundPlayer(pathOfFile, true);
                soundPlayerUc.SoundPlayerClosedEventHandler += activity_ClosedEventHandler;
           
                soundPlayerUc.Width = grdSubSpecial.ActualWidth;
                soundPlayerUc.Height = grdSubSpecial.ActualHeight;
                grdSubSpecial.Children.Add(soundPlayerUc);
            }
        }

        private void OpenFlashCardUnits_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            txtTitle.Text = _bookContent.Extras.FirstOrDefault(c => c.UnitType == _pageType)?.Title;

            // Only FlashCard activities of the clicked unit are shown. The unit container's child
            // is replaced by an unpaged WrapPanel.
            var activities = _book.BookActivities.Where(c => c.UnitNo == unit.UnitNo && c.ActivityType == ActivityType.FlashCard);
            brdunitesContainer.Child = GetFilledActivityGrid(activities, brdunitesContainer.ActualWidth, brdunitesContainer.ActualHeight);
            brdExtrasContainer.Visibility = Visibility.Hidden;
        }

        private void OpenPosterUnits_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            txtTitle.Text = _bookContent.Extras.FirstOrDefault(c => c.UnitType == _pageType)?.Title;

            // Same flow as OpenFlashCardUnits_MouseDown, but filters by the clicked tile's own
            // ActivityType.
            var activities = _book.BookActivities.Where(c => c.UnitNo == unit.UnitNo && c.ActivityType == unit.ActivityType);
            brdunitesContainer.Child = GetFilledActivityGrid(activities, brdunitesContainer.ActualWidth, brdunitesContainer.ActualHeight);
            brdExtrasContainer.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Replaces the tile list with the clicked unit's activities. _allContents is emptied
        /// first, the page count is recomputed from the activity list, and the first page is shown.
        /// For example, 12 activities give 2 pages, and the first shows 10.
        /// </summary>
        private void LoadActivities_MouseDown(object sender, MouseButtonEventArgs e)
        {
            _allContents.Clear();
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            txtTitle.Text = _bookContent.Extras.FirstOrDefault(c => c.UnitType == _pageType)?.Title;

            var activities = _book.BookActivities.Where(c => c.UnitNo == unit.UnitNo && c.ActivityType == unit.ActivityType);
            LoadActivities(activities, brdunitesContainer.ActualWidth, brdunitesContainer.ActualHeight);
            brdExtrasContainer.Visibility = Visibility.Hidden;

            pnlPager.Visibility = _allContents.Count > ContentListCount || _allActivityUserControls.Count > ContentListCount ? Visibility.Visible : Visibility.Collapsed;
            _partCount = _allActivityUserControls.Count / ContentListCount;
            if (_partCount * ContentListCount < _allActivityUserControls.Count)
                _partCount++;
            ShowPart(0);
        }

        private void OpenActivity_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Here the Tag is an ActivityModel. All activities sharing its type and unit, the
            // clicked one included, are passed on so the host receives the whole sibling set.
            var activity = (ActivityModel)((FrameworkElement)sender).Tag;
            var activities = _book.BookActivities.Where(c => c.ActivityType == activity.ActivityType && c.UnitNo == activity.UnitNo).ToList();

            if (activities.Any())
                ActivityClicked?.Invoke(activities, activity);
        }

        private void OpenFlashCard_MouseDown(object sender, MouseButtonEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;

            // Without a FlashCards extras group the click does nothing.
            var fbModel = _bookContent.Extras
                .FirstOrDefault(c => c.UnitType == BookContentType.FlashCards);

            if (fbModel is null)
                return;

            // Every non-null ContentPath of the flashcard group is handed to the FlashCard along
            // with the clicked path.
            var allPaths = fbModel.ExtrasContent.Where(c => c.ContentPath != null).Select(c => c.ContentPath)
                .ToList();

            if (!string.IsNullOrEmpty(unit.ContentPath))
            {
                var flashCard = new FlashCard(unit.ContentPath, false, allPaths)
                {
                    Width = grdSubSpecial.ActualWidth,
                    Height = grdSubSpecial.ActualHeight
                };

                flashCard.FlashCardClosedEventHandler += activity_ClosedEventHandler;
           
                // Unlike the video and sound players, this is added without clearing
                // grdSubSpecial, so it sits above any existing children.
                grdSubSpecial.Children.Add(flashCard);
            }
        }

        private void homePage_BackButtonMouseDown(UserControl userControl)
        {
            grdSubSpecial.Children.Remove(userControl);
        }

        /// <summary>
        /// Removing the closed control and then resetting the activity flags restores page-number
        /// entry.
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
                CommonService.PageNoCanBeEntered = true;
                CommonService.ActivityIsShowing = false;
            }

            catch (Exception)
            {
            }
        }

        private void specialHomePage_SpecialHomePageClosedEventHandler(UserControl userControl)
        {
            // Removes a nested category page when it closes itself through its return button.
            grdSubSpecial.Children.Remove(userControl);
        }

        private void pnlLibrary_MouseEnter(object sender, MouseEventArgs e)
        {
            var unit = (EnglsihBookContent)((FrameworkElement)sender).Tag;
            // Hover grows the panel by 5 in each dimension, and MouseLeave subtracts the same 5,
            // so a matched enter and leave restore the size.
            pnlLibrary.Width = pnlLibrary.Width + 5;
            pnlLibrary.Height = pnlLibrary.Height + 5;
        }

        private void pnlLibrary_MouseLeave(object sender, MouseEventArgs e)
        {
            pnlLibrary.Width = pnlLibrary.Width - 5;
            pnlLibrary.Height = pnlLibrary.Height - 5;
        }

        private void brdLibrary_MouseDown(object sender, MouseButtonEventArgs e)
        {
            LibraryClicked?.Invoke();
        }

        private void brdClose_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // The application shuts down only when the user answers Yes.
            var result = CommonService.ShowMessage(AllaNia.Core.Properties.Resources.allania_quitapplicationmessage, "AllaNia",
                MessageBoxButton.YesNo, MessageBoxImage.Question);
            if (result == MessageBoxResult.Yes)
                Application.Current.Shutdown();
        }

        private void btnReturnHome_MouseDown(object sender, MouseButtonEventArgs e)
        {
            SpecialHomePageClosedEventHandler?.Invoke(this);
        }

        private void btnReturnPage_MouseDown(object sender, MouseButtonEventArgs e)
        {
            BackButtonMouseDown?.Invoke(this);
        }

        private void btnReturnFromActivity_MouseDown(object sender, MouseButtonEventArgs e)
        {
            CommonService.BookMode = BookModes.Normal;
            // Returns to the book page stored in MainWindow.TmpPageNo, in normal mode.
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
            txtTitle.Opacity = 1;
        }

        private void txt_MouseLeave(object sender, MouseEventArgs e)
        {
            // The title stays dim at 0.4 opacity except while hovered.
            txtTitle.Opacity = 0.4;
        }

        /// <summary>
        /// Adds the same amount to width and height. A negative amount shrinks the element.
        /// </summary>
        private static void ZoomEffect(FrameworkElement element, int width)
        {
            element.Width = element.Width + width;
            element.Height = element.Height + width;
        }

        private void ShowPublisherLogo()
        {
            try
            {
                var resourceManager =
                    new ResourceManager(CommonService.Resources.SettingsResource, Assembly.GetExecutingAssembly());
                // Without a logo resource the image is left empty and no error is shown.
                var logo = resourceManager.GetObject("logo") as byte[];
                if (logo == null)
                    return;

                System.Drawing.Bitmap bitmap;
                using (var stream = new MemoryStream(logo))
                {
                    bitmap = new System.Drawing.Bitmap(stream);
                }

                // The PNG or other encoded bytes are decoded by System.Drawing, and the result is
                // converted to a WPF BitmapSource through a GDI bitmap handle.
                var ms = System.Windows.Interop.Imaging.CreateBitmapSourceFromHBitmap(bitmap.GetHbitmap(),
                    IntPtr.Zero, Int32Rect.Empty,
                    BitmapSizeOptions.FromEmptyOptions());


                imgPublisherLogo.Source = ms;
            }

            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "SHP");
            }
        }

        private void btnPrevious_OnMouseDown(object sender, MouseButtonEventArgs e)
        {
            // Stays on page 0 at the start and redraws it.
            if (_currentPart > 0)
                _currentPart--;
            ShowPart(_currentPart);
        }

        private void btnNext_OnMouseDown(object sender, MouseButtonEventArgs e)
        {
            // Stays on the last page at the end and redraws it.
            if (_currentPart < (_partCount - 1))
                _currentPart++;

            ShowPart(_currentPart);
        }

        private void ShowPart(int partNo)
        {
            // Clearing the panel detaches the previous tiles, since a WPF element can have only
            // one parent at a time.
            pnlContents.Children.Clear();
            _currentPart = partNo;
            var loadActivity = _allActivityUserControls.Any();
            // Activity tiles take precedence whenever any exist.
            var count = loadActivity ? _allActivityUserControls.Count : _allContents.Count;

            var start = partNo * ContentListCount;
            // Worked example: with 23 tiles and partNo 2, start is 20 and end is 29, clamped to
            // 22, so three tiles are shown and the text reads "3 / 3".
            var end = start + 9;
            if (end > (count - 1))
                end = (count - 1);

            for (var i = start; i <= end; i++)
            {
                pnlContents.Children.Add(loadActivity ? (UIElement)_allActivityUserControls[i] : _allContents[i]);
            }
            
            txtPages.Text = (_currentPart + 1) + " / " + _partCount;
        }
    }
}
