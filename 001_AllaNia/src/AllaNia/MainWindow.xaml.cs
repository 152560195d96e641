using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Ink;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using AllaNia.Core.UserControls;
using AllaNia.Exam;
using AllaNia.Exam.Models;
using AllaNia.HomePage;
using AllaNia.Presentation;
using AllaNia.UserControls;
using Image = System.Windows.Controls.Image;

namespace AllaNia
{
    /// <summary>
    /// The book window: the page and its ink board, the home page, the toolbox, and every screen
    /// the home page and the toolbox open over the board (activities, games, questions, notes,
    /// blank pages, media, exams and presentations).
    /// </summary>
    public partial class MainWindow
    {
        /// <summary>
        /// Size of the board; screens opened over it size themselves from these.
        /// </summary>
        public static double BoardWidth;
        public static double BoardHeight;
        /// <summary>
        /// The page the book was left at; home pages offer to return to it.
        /// </summary>
        public static int TmpPageNo;
        public static ToolMode TmpToolMode = ToolMode.Default;
        /// <summary>
        /// Whether the page number may be typed while an activity is showing.
        /// </summary>
        public static bool KeyboardCanUsed;

        private BookModel _book;
        private ToolBox _toolBox;
        private UserControl _homePage;
        private BlankPage _blankPage;
        private Activities _activities;
        private int _pageNo;
        private readonly Dictionary<int, StrokeCollection> _pageStrokes = new Dictionary<int, StrokeCollection>();
        private readonly Stack<StrokeCollection> _undo = new Stack<StrokeCollection>();
        private readonly Stack<StrokeCollection> _redo = new Stack<StrokeCollection>();
        private readonly List<UIElement> _pageElements = new List<UIElement>();
        private BookSettings _bookSettings;

        public MainWindow()
        {
            InitializeComponent();
            Loaded += MainWindow_Loaded;
            Closing += MainWindow_Closing;
        }

        private void MainWindow_Loaded(object sender, RoutedEventArgs e)
        {
            BoardWidth = grdMain.ActualWidth;
            BoardHeight = grdMain.ActualHeight;
            AppSettingsModel.ScreenWidth = BoardWidth;
            AppSettingsModel.ScreenHeight = BoardHeight;

            if (!LoadBook())
                return;

            if (_book.BookInfo.IsTopBandActive)
                brdTopBand.Child = new TopBand();

            AddToolBox();
            inkCanvas.StrokeCollected += (s, args) => _redo.Clear();
            ShowHomePage();
        }

        private void MainWindow_Closing(object sender, System.ComponentModel.CancelEventArgs e)
        {
            if (_bookSettings == null)
                return;
            try
            {
                _bookSettings.LastPage = TmpPageNo;
                _bookSettings.SaveBookSettings();
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        #region Book

        /// <summary>
        /// Reads the book's data from the embedded JsonResource. Without it, or once the licence
        /// has run out (AppSettingsModel.ExpireDateTime), the book can't be shown and the library
        /// opens again.
        /// </summary>
        private bool LoadBook()
        {
            try
            {
                if (DateTime.Now > AppSettingsModel.ExpireDateTime)
                    throw new Exception("Lisans süresi dolmuştur.");

                _book = new BookModel(CommonService.Paths.BaseBookDirectory);
                var rm = new ResourceManager(CommonService.Resources.JsonResource, Assembly.GetExecutingAssembly());
                if (!_book.LoadBook(rm.GetObject("Main.json") as byte[], rm.GetObject("units.json") as byte[],
                        rm.GetObject("Definition.json") as byte[], rm.GetObject("Activities.json") as byte[],
                        rm.GetObject("Info.json") as byte[]) || _book.BookInfo == null)
                    throw new Exception("Kitap bilgileri okunamadı.");

                _bookSettings = new BookSettings().GetBookSettings(_book.BookInfo.BookName);
                TmpPageNo = _bookSettings.LastPage;
                Title = _book.BookInfo.ToString();
                return true;
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
                OpenLibrary();
                return false;
            }
        }

        private void OpenLibrary()
        {
            new Library.LibraryPage().Show();
            Close();
        }

        #endregion

        #region Home page

        private void ShowHomePage()
        {
            CloseHomePage(_homePage);
            switch (_book.BookInfo.HomePageDisplayType)
            {
                case HomePageDisplayType.HomePageWithImage:
                    var withImage = new HomePageWithImage(_book.Content);
                    withImage.BookClicked += OpenBookAt;
                    withImage.ActivityClicked += OpenActivities;
                    withImage.ExamClicked += OpenExams;
                    withImage.PresentationClicked += OpenPresentations;
                    withImage.LibraryClicked += OpenLibrary;
                    withImage.HomePageClosedEventHandler += CloseHomePage;
                    _homePage = withImage;
                    break;
                case HomePageDisplayType.HomePageWithText:
                    var withText = new HomePageWithText(_book.Content);
                    withText.BookClicked += OpenBookAt;
                    withText.ActivityClicked += OpenActivities;
                    withText.ExamClicked += OpenExams;
                    withText.PresentationClicked += OpenPresentations;
                    withText.LibraryClicked += OpenLibrary;
                    withText.HomePageClosedEventHandler += CloseHomePage;
                    _homePage = withText;
                    break;
                case HomePageDisplayType.SpecialHomePage:
                    var special = new SpecialHomePage(_book);
                    special.BookClicked += OpenBookAt;
                    special.ActivityClicked += OpenActivities;
                    special.ActivityClickedWithClose += (list, activity, closeEvent) =>
                    {
                        OpenActivities(list, activity);
                        _activities.ActivititesClosedEventHandler += closeEvent;
                    };
                    special.BackButtonMouseDown += CloseHomePage;
                    special.ExamClicked += OpenExams;
                    special.PresentationClicked += OpenPresentations;
                    special.LibraryClicked += OpenLibrary;
                    special.SpecialHomePageClosedEventHandler += CloseHomePage;
                    _homePage = special;
                    break;
                default:
                    var user = new UserHomePage(_book.BookInfo);
                    user.BookClicked += () => OpenBookAt(TmpPageNo > 0 ? TmpPageNo : _book.BookInfo.FirstPage + 1);
                    user.ExamClicked += OpenExams;
                    user.PresentationClicked += OpenPresentations;
                    user.LibraryClicked += OpenLibrary;
                    _homePage = user;
                    break;
            }
            grdUstKatman.Children.Add(_homePage);
        }

        private void CloseHomePage(UserControl userControl)
        {
            if (userControl == null)
                return;
            grdUstKatman.Children.Remove(userControl);
            if (userControl == _homePage)
                _homePage = null;
        }

        /// <summary>
        /// Opens the book at page, or at its first page when page is not one of the book's.
        /// </summary>
        private void OpenBookAt(int page)
        {
            CloseHomePage(_homePage);
            ShowPage(page > _book.BookInfo.FirstPage ? page : _book.BookInfo.FirstPage + 1);
        }

        #endregion

        #region Toolbox

        private void AddToolBox()
        {
            _toolBox = new ToolBox();
            canvasToolBox.Children.Add(_toolBox);
            Canvas.SetLeft(_toolBox, 10);
            Canvas.SetTop(_toolBox, 10);

            _toolBox.PenToolSelected += SelectPen;
            _toolBox.EraserToolSelected += () => SetEditingMode(InkCanvasEditingMode.EraseByPoint);
            _toolBox.SmartEraserToolSelected += () => SetEditingMode(InkCanvasEditingMode.EraseByStroke);
            _toolBox.EraserSizeSelectedEventHandler += () =>
                inkCanvas.EraserShape = new EllipseStylusShape(AppSettingsModel.SelectedEraserSize, AppSettingsModel.SelectedEraserSize);
            _toolBox.ShapesToolSelected += () => SetEditingMode(InkCanvasEditingMode.Ink);
            _toolBox.ShapeChangedEventHandler += () => SetEditingMode(InkCanvasEditingMode.Ink);
            _toolBox.ClearDrawingsEventHandler += ClearDrawings;
            _toolBox.UndoDrawingEventHandler += Undo;
            _toolBox.RedoDrawingEventHandler += Redo;
            _toolBox.AddEmptyPageEventHandler += OpenBlankPage;
            _toolBox.AddNoteEventHandler += AddNote;
            _toolBox.PageNoEneterdEventHandler += ShowPage;
            _toolBox.ColorSelectedEventHandler += color =>
            {
                AppSettingsModel.SelectedColor = color;
                inkCanvas.DefaultDrawingAttributes.Color = color;
            };
            _toolBox.ThicknessSelectedEventHandler += thickness =>
            {
                AppSettingsModel.SelectedThickness = thickness;
                inkCanvas.DefaultDrawingAttributes.Width = thickness;
                inkCanvas.DefaultDrawingAttributes.Height = thickness;
            };
            _toolBox.PageDisplayTypeEventHandler += () => ShowPage(_pageNo);

            _toolBox.btnKapat.Click += (s, e) => Quit();
            _toolBox.btnMinimize.Click += (s, e) => WindowState = WindowState.Minimized;
            _toolBox.btnFullScreen.Click += (s, e) =>
            {
                WindowState = WindowState == WindowState.Maximized ? WindowState.Normal : WindowState.Maximized;
                _toolBox.SetFullScreenIcon(WindowState == WindowState.Maximized);
            };
            _toolBox.btnHome.Click += (s, e) => ShowHomePage();
            _toolBox.btnSubBoxHome.Click += (s, e) => ShowHomePage();
            _toolBox.btnPages.Click += (s, e) => OpenContents();
            _toolBox.btnMouse.Click += (s, e) =>
            {
                TmpToolMode = ToolMode.Default;
                SetEditingMode(InkCanvasEditingMode.None);
            };
            _toolBox.btnSelectArea.Click += (s, e) =>
            {
                TmpToolMode = ToolMode.Select;
                SetEditingMode(InkCanvasEditingMode.Select);
            };
            _toolBox.btnCrop.Click += (s, e) => CropPage();
            _toolBox.btnScreenSaver.Click += (s, e) => new ScreenSaver { Owner = this }.ShowDialog();
            _toolBox.btnCalculator.Click += (s, e) => new Caclulator { Owner = this }.Show();
            _toolBox.btnZoomIn.Click += (s, e) => Zoom(boardScale.ScaleX * 1.2);
            _toolBox.btnZoomOut.Click += (s, e) => Zoom(boardScale.ScaleX / 1.2);
            _toolBox.btnFitToPage.Click += (s, e) => Zoom(1);
            _toolBox.btnGeri.Click += (s, e) => ShowPage(_pageNo - PageStep());
            _toolBox.btnIleri.Click += (s, e) => ShowPage(_pageNo + PageStep());
            _toolBox.btnReturn.Click += (s, e) => ShowPage(TmpPageNo);
            _toolBox.btnAboutAndHelp.Click += (s, e) => ShowOver(new AboutAndHelp());
            _toolBox.btnEtkinlikler.Click += (s, e) => OpenPageActivities();
            _toolBox.btnSubBoxActivity.Click += (s, e) => OpenPageActivities();
            _toolBox.btnSubBoxPages.Click += (s, e) => OpenContents();
            _toolBox.btnSubBoxCrop.Click += (s, e) => CropPage();
            _toolBox.btnSubBoxZoomIn.Click += (s, e) => Zoom(boardScale.ScaleX * 1.2);
            _toolBox.btnSubBoxZoomOut.Click += (s, e) => Zoom(boardScale.ScaleX / 1.2);
            _toolBox.btnSubBoxFitToPage.Click += (s, e) => Zoom(1);
            _toolBox.btnSubBoxMinimize.Click += (s, e) => WindowState = WindowState.Minimized;
        }

        private void SetEditingMode(InkCanvasEditingMode mode)
        {
            inkCanvas.EditingMode = mode;
        }

        private void SelectPen()
        {
            inkCanvas.DefaultDrawingAttributes.Color = AppSettingsModel.SelectedColor;
            inkCanvas.DefaultDrawingAttributes.Width = AppSettingsModel.SelectedThickness;
            inkCanvas.DefaultDrawingAttributes.Height = AppSettingsModel.SelectedThickness;
            inkCanvas.DefaultDrawingAttributes.IsHighlighter = TmpToolMode == ToolMode.Marker;
            SetEditingMode(InkCanvasEditingMode.Ink);
        }

        private void ClearDrawings()
        {
            _undo.Push(inkCanvas.Strokes.Clone());
            inkCanvas.Strokes.Clear();
        }

        private void Undo()
        {
            if (inkCanvas.Strokes.Count == 0 && _undo.Count == 0)
                return;
            if (inkCanvas.Strokes.Count == 0)
            {
                inkCanvas.Strokes = _undo.Pop();
                return;
            }
            var last = inkCanvas.Strokes[inkCanvas.Strokes.Count - 1];
            _redo.Push(new StrokeCollection { last });
            inkCanvas.Strokes.Remove(last);
        }

        private void Redo()
        {
            if (_redo.Count == 0)
                return;
            inkCanvas.Strokes.Add(_redo.Pop());
        }

        private void Zoom(double scale)
        {
            boardScale.ScaleX = boardScale.ScaleY = Math.Max(0.5, Math.Min(4, scale));
        }

        private void Quit()
        {
            if (CommonService.ShowMessage(Core.Properties.Resources.allania_quitapplicationmessage, "AllaNia",
                    MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
            {
                if (CommonService.BookMode == BookModes.PreparePresentation && !SavePresentation())
                    return;
                Application.Current.Shutdown();
            }
        }

        #endregion

        #region Pages

        private int PageStep()
        {
            return CommonService.PageDisplayType == PageDisplayType.Double ? 2 : 1;
        }

        /// <summary>
        /// Shows a page with its ink, its placed sources, activities and questions. The page image
        /// is kept encoded in PageResource.
        /// </summary>
        private void ShowPage(int page)
        {
            if (page <= _book.BookInfo.FirstPage || (_book.BookInfo.LastPage > 0 && page > _book.BookInfo.LastPage))
                return;

            _pageStrokes[_pageNo] = inkCanvas.Strokes;
            _pageNo = page;
            TmpPageNo = page;
            inkCanvas.Strokes = _pageStrokes.ContainsKey(page) ? _pageStrokes[page] : new StrokeCollection();
            _undo.Clear();
            _redo.Clear();

            var item = _book.BookItems.FirstOrDefault(x => x.ItemId == page);
            var next = _book.BookItems.FirstOrDefault(x => x.ItemId == page + 1);
            AppSettingsModel.CurrentAndNextPage = Tuple.Create(item, next);
            _toolBox.SetPageNo(item?.ShowPageNo ?? page.ToString());

            foreach (var element in _pageElements)
                inkCanvas.Children.Remove(element);
            _pageElements.Clear();

            try
            {
                var rm = new ResourceManager(CommonService.Resources.PageResource, Assembly.GetExecutingAssembly());
                using (var ms = new MemoryStream(CommonService.Encrypt(
                           rm.GetObject("Page" + page + "." + AppSettingsModel.PageImageExtension) as byte[])))
                {
                    imgPage.Source = BitmapFrame.Create(ms, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                }
            }
            catch (Exception ex)
            {
                imgPage.Source = null;
                CommonService.ShowError(ex.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }

            PlacePageItems(item);
        }

        private double PageRatio()
        {
            return _book.PageWidth > 0 && imgPage.ActualWidth > 0 ? imgPage.ActualWidth / _book.PageWidth : 1;
        }

        private void PlaceOnPage(UIElement element, double left, double top)
        {
            InkCanvas.SetLeft(element, left);
            InkCanvas.SetTop(element, top);
            inkCanvas.Children.Add(element);
            _pageElements.Add(element);
        }

        private void PlacePageItems(BookActivity item)
        {
            var ratio = PageRatio();
            foreach (var source in item?.Sources ?? new List<ActivitySource>())
            {
                if (CommonService.BookMode == BookModes.PreparePresentation)
                {
                    PlaceOnPage(new PresentatitonSelectElement(source), source.XPosition * ratio, source.YPosition * ratio);
                    continue;
                }
                if (source.IconType == "gizle")
                {
                    PlaceOnPage(new ShowHide(source, ratio, source.Width, source.Height), source.XPosition * ratio, source.YPosition * ratio);
                    continue;
                }
                if (source.IconImage == Enums.Icon.Sound || source.IconImage == Enums.Icon.Video || source.IconImage == Enums.Icon.Link)
                {
                    var media = new PlacedMediaElement(source, source.YPosition * ratio, source.XPosition * ratio);
                    media.IconClicked += (s, top, left) => OpenSource(((PlacedMediaElement)s).ElementTag);
                    PlaceOnPage(media, source.XPosition * ratio, source.YPosition * ratio);
                    continue;
                }
                var placed = new PlacedElement(source, source.YPosition * ratio, source.XPosition * ratio);
                placed.IconClicked += (s, top, left) => OpenSource(((PlacedElement)s).ElementTag, (PlacedElement)s);
                PlaceOnPage(placed, source.XPosition * ratio, source.YPosition * ratio);
            }

            var pageActivities = _book.BookActivities.Where(x => x.Page == _pageNo).ToList();
            foreach (var activity in pageActivities)
            {
                var placed = new PlacedElement(activity, activity.YPosition * ratio, activity.XPosition * ratio);
                placed.IconClicked += (s, top, left) => OpenActivities(pageActivities, ((PlacedElement)s).ActivityModel);
                PlaceOnPage(placed, activity.XPosition * ratio, activity.YPosition * ratio);
            }

            var coefficient = CommonService.QuestionIconPlacementQoefficient;
            foreach (var question in _book.BookQuestions.Where(x => x.Page == _pageNo))
            {
                var info = new QuestionInfo(question);
                info.MouseLeftButtonUp += (s, e) => OpenQuestion(question);
                PlaceOnPage(info, question.QuestionPositionLeft * coefficient, question.QuestionPositionTop * coefficient);

                foreach (var gap in question.GapFillingItems ?? new List<GapFillingItemModel>())
                    PlaceOnPage(new GapFillingItem(ratio, gap.Width, gap.Height, GapFillingToolBoxType.FillBlanks), gap.X * ratio, gap.Y * ratio);
            }
        }

        private void OpenContents()
        {
            UserControl contents;
            if (_book.BookInfo.IsSpecial)
            {
                var text = new ContentsText(_book);
                text.PageThumbClicked += ContentsPageClicked;
                contents = text;
            }
            else
            {
                var thumbs = new Contents(_book.ThumbWidth, _book.ThumbHeight, _book);
                thumbs.PageThumbClicked += ContentsPageClicked;
                contents = thumbs;
            }
            ShowOver(contents);
        }

        private void ContentsPageClicked(UserControl userControl, int pageIndex)
        {
            grdUstKatman.Children.Remove(userControl);
            ShowPage(pageIndex);
        }

        /// <summary>
        /// Cuts a region of the shown page onto the board; on a two-page spread the user picks
        /// the page first.
        /// </summary>
        private void CropPage()
        {
            try
            {
                if (!(imgPage.Source is BitmapSource page))
                    throw new Exception("Kesilecek sayfa görüntüsü yok.");

                if (CommonService.PageDisplayType == PageDisplayType.Double && AppSettingsModel.CurrentAndNextPage?.Item2 != null)
                {
                    var select = new SelectPage(_pageNo, _pageNo + 1, AppSettingsModel.CurrentAndNextPage.Item1?.ShowPageNo,
                        AppSettingsModel.CurrentAndNextPage.Item2.ShowPageNo) { Owner = this };
                    if (select.ShowDialog() != true)
                        return;
                }

                var file = Path.Combine(Path.GetTempPath(), CommonService.GetGuid(false) + ".png");
                using (var stream = File.Create(file))
                {
                    var encoder = new PngBitmapEncoder();
                    encoder.Frames.Add(BitmapFrame.Create(page));
                    encoder.Save(stream);
                }
                TmpToolMode = ToolMode.Crop;
                var cropped = new CroppedImage(file, inkCanvas);
                cropped.CroppedImageClosed += uc => inkCanvas.Children.Remove(uc);
                inkCanvas.Children.Add(cropped);
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        #endregion

        #region Screens over the board

        private void ShowOver(UserControl userControl)
        {
            grdUstKatman.Children.Add(userControl);
        }

        private void CloseOver(UserControl userControl)
        {
            grdUstKatman.Children.Remove(userControl);
        }

        private string BookFile(string folder, string name)
        {
            return CommonService.Paths.BaseBookDirectory + folder + name;
        }

        /// <summary>
        /// Opens what a placed icon stands for: a game by its type, otherwise the media its icon
        /// names. An image opened from a page icon is shown beside the icon.
        /// </summary>
        private void OpenSource(ActivitySource source, PlacedElement placed = null)
        {
            try
            {
                switch (source.Type)
                {
                    case "CE":
                        var match = new MatchActivity(source, _toolBox);
                        match.EslestirmeEtkinligiKapatildiEventHandler += CloseOver;
                        ShowOver(match);
                        return;
                    case "SB":
                        var combine = new CombineActivity(source, _toolBox);
                        combine.CombineActivityClosedEventHandler += CloseOver;
                        ShowOver(combine);
                        return;
                    case "BD":
                    case "SSB":
                    case "KSB":
                    case "SCB":
                    case "KCB":
                        var gapFilling = new GapFillingActivity(source, _toolBox);
                        gapFilling.BoslukDoldurmaEtkKapatildiEventHandler += CloseOver;
                        ShowOver(gapFilling);
                        return;
                    case "DY":
                        var trueFalse = new TrueFalseActivity(source, _toolBox);
                        trueFalse.DogruYanlisEtkKapatildiEventHandler += CloseOver;
                        ShowOver(trueFalse);
                        return;
                    case "BDR":
                        ShowOver(new ComparisonActivity(source));
                        return;
                }

                switch (source.IconImage)
                {
                    case Enums.Icon.Video:
                    case Enums.Icon.Animation when source.Content.EndsWith(".mp4") || source.Content.EndsWith(".mov"):
                        var video = new VideoPlayer(BookFile(@"Book\video\", source.Content), true);
                        video.VideoPlayerClosedEventHandler += CloseOver;
                        ShowOver(video);
                        break;
                    case Enums.Icon.Animation:
                        ShowOver(new FlashPlayer(BookFile(@"Book\Animations\", source.Content)));
                        break;
                    case Enums.Icon.Sound:
                        var sound = new SoundPlayer(BookFile(@"Book\Sound\", source.Content + ".mp3"), true);
                        sound.SoundPlayerClosedEventHandler += CloseOver;
                        ShowOver(sound);
                        break;
                    case Enums.Icon.Link:
                        ShowOver(new Browser(source));
                        break;
                    case Enums.Icon.ImageArray:
                        var slides = new ImageList(_book.Slides.FirstOrDefault(x => x.Id == source.Content), CommonService.Paths.BaseBookDirectory);
                        slides.SlideClosed += CloseOver;
                        ShowOver(slides);
                        break;
                    case Enums.Icon.Poster:
                        var poster = new Poster(source.Content);
                        poster.PosterClosedEventHandler += CloseOver;
                        ShowOver(poster);
                        break;
                    case Enums.Icon.Image when placed != null:
                        PlaceOnPage(new Gesture(BookFile(@"Book\Images\GestureImages\", source.Content + ".jpg"), placed),
                            InkCanvas.GetLeft(placed) + placed.ActualWidth, InkCanvas.GetTop(placed));
                        break;
                    case Enums.Icon.Image:
                        var image = new InfoImage(BookFile(@"Book\Images\GestureImages\", source.Content + ".jpg"));
                        image.ActivityClosed += CloseOver;
                        ShowOver(image);
                        break;
                    default:
                        CommonService.ShowMessage(source.GetDescription(), "Bilgi", "");
                        break;
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        private void OpenPageActivities()
        {
            var list = _book.BookActivities.Where(x => x.Page == _pageNo).ToList();
            if (!list.Any())
                list = _book.BookActivities;
            if (list.Any())
                OpenActivities(list, list.First());
        }

        private void OpenActivities(List<ActivityModel> activityList, ActivityModel activity)
        {
            try
            {
                CloseHomePage(_homePage);
                _activities = new Activities(activityList, inkCanvas, _toolBox, activity);
                _activities.ActivititesClosedEventHandler += uc =>
                {
                    CloseOver(uc);
                    CommonService.ActivityIsShowing = false;
                    _activities = null;
                    OpenBookAt(TmpPageNo);
                };
                _activities.QuestionInfoClickedEventHandler += (model, control) => ShowOver(new ActivityInfo(model));
                _activities.AnswerImageClickedEventHandler += (model, control) => control.ShowActivityResult();
                CommonService.ActivityIsShowing = true;
                ShowOver(_activities);
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "ACT", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// Opens a question of the page by its kind: the root question, an open-ended or written
        /// answer, a gap-filling exercise, or the answer key with the solution.
        /// </summary>
        private void OpenQuestion(Question question)
        {
            try
            {
                if (question.RootQuestionId.HasValue)
                {
                    var root = _book.BookQuestions.FirstOrDefault(x => x.QuestionId == question.RootQuestionId.Value);
                    if (root != null)
                        new RootQuestionControl(root) { Owner = this }.Show();
                }

                switch (question.QuestionType)
                {
                    case QuestionType.AcikUclu:
                        ShowOver(new OpenEndAnswer(question));
                        return;
                    case QuestionType.YaziliSorulari:
                        ShowOver(new DrawQuestionArea(question.Answer, question.QuestionNo, question.TestId, question.QuestionId, question.Page.ToString()));
                        return;
                    case QuestionType.BoslukDoldurma:
                        ShowOver(new GapFillingExercise(question.Answer, question.QuestionNo, question.TestId, question.QuestionId, question.Page.ToString()));
                        return;
                }

                if (question.IsSolutionUnitedQuestion)
                {
                    ShowOver(new SolutionUnitedQuestionIcon(question.Answer, question.QuestionNo, question.TestId, question.QuestionId, question.QuestionType));
                    return;
                }

                if (question.OptionsCount > 0)
                {
                    var options = new Options(question.OptionsCount);
                    options.SetOpitons(question);
                    options.ReloadTest += () => options.Clear();
                    ShowOver(options);
                }

                if (_book.BookInfo.Solution)
                    ShowOver(string.IsNullOrEmpty(question.VideoSolutionUrl) ? (UserControl)new SolutionImage(question) : new RemoteSolutionImage(question));
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        private void AddNote(int pageNo)
        {
            var note = new UserNote(BoardWidth / 3, BoardHeight / 3)
            {
                NoteInfo = new Note
                {
                    FileName = CommonService.Paths.BaseBookDirectory + "Notes\\" + CommonService.GetGuid(false) + ".txt",
                    PageIndex = pageNo,
                    Not = ""
                }
            };
            Directory.CreateDirectory(CommonService.Paths.BaseBookDirectory + "Notes");
            note.NoteIsClosedEventHandler += CloseOver;
            ShowOver(note);
        }

        /// <summary>
        /// Blank pages cover the book page; each keeps its own ink, saved as .isf in the temp folder.
        /// Over an activity the note pages open in their own window.
        /// </summary>
        private void OpenBlankPage()
        {
            if (CommonService.ActivityIsShowing)
            {
                new NotePage { Owner = this }.Show();
                return;
            }
            if (_blankPage != null)
                return;
            CommonService.EmptyPageIsOpen = true;
            _pageStrokes[_pageNo] = inkCanvas.Strokes;
            _blankPage = new BlankPage();
            _blankPage.BlankPageeIsClosedEventHandler += uc =>
            {
                CloseOver(uc);
                _blankPage = null;
                CommonService.EmptyPageIsOpen = false;
                inkCanvas.Strokes = _pageStrokes.ContainsKey(_pageNo) ? _pageStrokes[_pageNo] : new StrokeCollection();
            };
            _blankPage.AddBlankPageEventHandler += settings => inkCanvas.Strokes = new StrokeCollection();
            _blankPage.LoadPageEventHandler += LoadBlankPageInk;
            _blankPage.BackgroundIsChanged += settings => { };
            _blankPage.SaveDrawing += SaveBlankPageInk;
            _blankPage.SavePage += SaveBlankPageInk;
            _blankPage.DeletePage += (file, index) => File.Delete(InkFile(file));
            _blankPage.LoadSavedPage += index => LoadBlankPageInk(_blankPage.BlankPageList[index]);
            ShowOver(_blankPage);
        }

        private static string InkFile(string drawingFileName)
        {
            Directory.CreateDirectory(CommonService.Paths.TempDirectory);
            return CommonService.Paths.TempDirectory + drawingFileName + ".isf";
        }

        private void SaveBlankPageInk(string drawingFileName, int pageIndex)
        {
            using (var stream = File.Create(InkFile(drawingFileName)))
                inkCanvas.Strokes.Save(stream);
        }

        private void LoadBlankPageInk(BlankPageSettings settings)
        {
            var file = InkFile(settings.SavedDrawingFileName ?? settings.DrawingFileName);
            if (!File.Exists(file))
            {
                inkCanvas.Strokes = new StrokeCollection();
                return;
            }
            using (var stream = File.OpenRead(file))
                inkCanvas.Strokes = new StrokeCollection(stream);
        }

        #endregion

        #region Exams and presentations

        /// <summary>
        /// Exams are kept per book: Exams.txt lists them and each exam's questions are in its own file.
        /// </summary>
        private void OpenExams()
        {
            try
            {
                ExamManager.ExamMainFolder = CommonService.Paths.BaseBookDirectory + "Exams\\";
                ExamManager.ExamDataFile = ExamManager.ExamMainFolder + "Exams.txt";
                Directory.CreateDirectory(ExamManager.ExamMainFolder);
                new Selector(_book.BookQuestions, _book.BookInfo.ClassName) { Owner = this }.ShowDialog();
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        private void OpenPresentations()
        {
            var screen = new PresentationControlScreen { Owner = this };
            screen.OpenPresentationClicked += (data, window) =>
            {
                CommonService.BookMode = BookModes.Presentation;
                ((Window)window).Close();
                OpenBookAt(_book.BookInfo.FirstPage + 1);
            };
            screen.EditPresentationClicked += (data, window) =>
            {
                CommonService.BookMode = BookModes.PreparePresentation;
                ((Window)window).Close();
                OpenBookAt(_book.BookInfo.FirstPage + 1);
            };
            screen.PresentationScreenIsClosed += () => CommonService.BookMode = BookModes.Normal;
            screen.ShowDialog();
        }

        /// <summary>
        /// Ends preparing a presentation: the user keeps or drops the changes.
        /// </summary>
        private bool SavePresentation()
        {
            var dialog = new CancelSave { Owner = this };
            var result = dialog.ShowDialog();
            CommonService.BookMode = BookModes.Normal;
            return result.HasValue;
        }

        #endregion
    }
}
