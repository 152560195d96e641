/*
 * Runs the book window. On load it reads the book from embedded resources, sets up the toolbox and
 * opens the home page the book's info chooses. From there ShowPage lays out one or two page
 * images, with their placed icons, questions and notes, over a shared ink canvas. Each page's ink
 * is parked in _pageStrokes while other pages, activities or blank pages use the canvas, and it
 * comes back when they close; screens enter grdUstKatman through ShowOver and leave through
 * CloseOver. The book mode in CommonService (normal, presentation, preparing one) changes how
 * sources are placed and what returning home or quitting saves.
 */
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
using PresentationData = AllaNia.Presentation.PresentationData;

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
        /// <summary>
        /// Set together with BoardWidth when the window loads, from grdMain's laid-out height.
        /// AddNote places new notes a third of the way along each.
        /// </summary>
        public static double BoardHeight;
        /// <summary>
        /// The page the book was left at; home pages offer to return to it.
        /// </summary>
        public static int TmpPageNo;
        /// <summary>
        /// The tool in use, shared with other screens. Shapes makes ShapeStroke replace strokes,
        /// Marker makes SelectPen draw as a highlighter, and Crop is set when a cropped image is
        /// placed.
        /// </summary>
        public static ToolMode TmpToolMode = ToolMode.Default;
        /// <summary>
        /// Whether the page number may be typed while an activity is showing.
        /// </summary>
        public static bool KeyboardCanUsed;

        /// <summary>
        /// Null until LoadBook succeeds. The toolbox and home page that read it are wired only
        /// after that.
        /// </summary>
        private BookModel _book;
        private ToolBox _toolBox;
        private UserControl _homePage;
        private BlankPage _blankPage;
        private Activities _activities;
        /// <summary>
        /// The page shown. It is 0 until the first ShowPage, which on that first call files the
        /// canvas ink under 0.
        /// </summary>
        private int _pageNo;
        /// <summary>
        /// The page shown before the last page change; the return button goes back to it.
        /// </summary>
        private int _returnPageNo;
        /// <summary>
        /// Ink of each page visited, by page number, kept while the window is open. The canvas's
        /// own Strokes collection is stored, so drawing on a page edits its stored entry directly.
        /// </summary>
        private readonly Dictionary<int, StrokeCollection> _pageStrokes = new Dictionary<int, StrokeCollection>();
        /// <summary>
        /// Whole stroke sets taken off by ClearDrawings, newest on top. Undo brings the newest back
        /// when the canvas is empty.
        /// </summary>
        private readonly Stack<StrokeCollection> _undo = new Stack<StrokeCollection>();
        /// <summary>
        /// Single strokes taken off by Undo, each in its own collection. A new stroke or a page
        /// change empties the stack.
        /// </summary>
        private readonly Stack<StrokeCollection> _redo = new Stack<StrokeCollection>();
        /// <summary>
        /// Elements placed on the ink canvas for the shown page: icons, selection marks, gap boxes
        /// and gesture images. They are taken off together when the page changes or the board is
        /// covered.
        /// </summary>
        private readonly List<UIElement> _pageElements = new List<UIElement>();
        /// <summary>
        /// Null when the book did not load, which tells MainWindow_Closing there is nothing to
        /// save.
        /// </summary>
        private BookSettings _bookSettings;
        /// <summary>
        /// Screens over the board that offer no close path of their own, each in the host that
        /// closes it (its close button, or Esc for the topmost).
        /// </summary>
        private readonly Dictionary<UserControl, DockPanel> _hosts = new Dictionary<UserControl, DockPanel>();
        /// <summary>
        /// Notes on the board, so ShowNotes can tell which are already shown and take off those of
        /// other pages.
        /// </summary>
        private readonly List<UserNote> _notes = new List<UserNote>();
        /// <summary>
        /// The palette's own RenderTransform, holding where it was dragged, kept aside while the
        /// toolbox is a bar.
        /// </summary>
        private Transform _paletteTransform;
        /// <summary>
        /// The presentation being shown or prepared, and the sources chosen for it.
        /// </summary>
        private PresentationData _presentation;
        /// <summary>
        /// Source ids ticked while preparing a presentation. PlacePageItems marks them again
        /// whenever their page is shown, and SavePresentation writes them to the presentation.
        /// </summary>
        private HashSet<int> _presentationSources = new HashSet<int>();

        public MainWindow()
        {
            InitializeComponent();
            Loaded += MainWindow_Loaded;
            Closing += MainWindow_Closing;
            // A preview event, so the window sees Esc before a focused screen handles it.
            PreviewKeyDown += MainWindow_PreviewKeyDown;
        }

        private void MainWindow_Loaded(object sender, RoutedEventArgs e)
        {
            // Read here, after layout, because ActualWidth and ActualHeight are zero before the
            // window is first laid out.
            BoardWidth = grdMain.ActualWidth;
            BoardHeight = grdMain.ActualHeight;
            AppSettingsModel.ScreenWidth = BoardWidth;
            AppSettingsModel.ScreenHeight = BoardHeight;

            // On failure LoadBook has already opened the library and closed this window, so
            // nothing else is set up.
            if (!LoadBook())
                return;

            if (_book.BookInfo.IsTopBandActive)
                brdTopBand.Child = new TopBand();

            AddToolBox();
            // Both handlers run for each new stroke, in this order: the new stroke ends the redo
            // chain, then a shape stroke is replaced by its shape.
            inkCanvas.StrokeCollected += (s, args) => _redo.Clear();
            inkCanvas.StrokeCollected += ShapeStroke;
            ShowHomePage();
        }

        private void MainWindow_Closing(object sender, System.ComponentModel.CancelEventArgs e)
        {
            if (_bookSettings == null)
                return;
            // Called with no pages, ShowNotes takes every note off the board, so each changed note
            // saves itself before the window goes.
            ShowNotes();
            try
            {
                // TmpPageNo follows every page shown, and it is read back as LastPage on the next
                // start.
                _bookSettings.LastPage = TmpPageNo;
                _bookSettings.SaveBookSettings();
            }
            catch (Exception ex)
            {
                // A failed save is reported, but the window still closes, since the close is never
                // cancelled.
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
                // The five JSON blobs are read from the resource
                // CommonService.Resources.JsonResource names. An entry that can't be found, or
                // isn't a byte array, reaches LoadBook as null.
                var rm = new ResourceManager(CommonService.Resources.JsonResource, Assembly.GetExecutingAssembly());
                if (!_book.LoadBook(rm.GetObject("Main.json") as byte[], rm.GetObject("units.json") as byte[],
                        rm.GetObject("Definition.json") as byte[], rm.GetObject("Activities.json") as byte[],
                        rm.GetObject("Info.json") as byte[]) || _book.BookInfo == null)
                    throw new Exception("Kitap bilgileri okunamadı.");

                // Settings are looked up by the book's name. Their LastPage seeds TmpPageNo, so
                // home pages can offer to go back there.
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
            // Going home ends what the board is doing. Open activities close, and a presentation
            // being prepared goes to SavePresentation, which asks whether to keep the chosen
            // sources.
            _activities?.CloseActivities();
            if (CommonService.BookMode == BookModes.PreparePresentation)
                SavePresentation();
            // The old home page is removed before a new one is built, so this method leaves one
            // home page in grdUstKatman.
            CloseHomePage(_homePage);
            // The kind comes from Info.json. Each kind is wired to the same window actions (book,
            // exams, presentations, library), but the user home page gets no activity list.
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
                    // The special home page hands over its own handler for the activities' close.
                    // It is attached only when activities are open after the call.
                    special.ActivityClickedWithClose += (list, activity, closeEvent) =>
                    {
                        OpenActivities(list, activity);
                        if (_activities != null)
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
                    // The user home page's book button resumes at the last page left, or opens the
                    // first page when no page was stored (TmpPageNo 0).
                    user.BookClicked += () => OpenBookAt(TmpPageNo > 0 ? TmpPageNo : _book.BookInfo.FirstPage + 1);
                    user.ExamClicked += OpenExams;
                    user.PresentationClicked += OpenPresentations;
                    user.LibraryClicked += OpenLibrary;
                    _homePage = user;
                    break;
            }
            // Added last, the home page draws over the board and over every earlier child of
            // grdUstKatman.
            grdUstKatman.Children.Add(_homePage);
        }

        private void CloseHomePage(UserControl userControl)
        {
            // Null is allowed, because ShowHomePage and OpenBookAt pass _homePage even when no
            // home page is open.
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
            // ShowPage rejects pages up to FirstPage. With FirstPage 2, OpenBookAt(0) and
            // OpenBookAt(2) both open page 3, while OpenBookAt(7) opens page 7.
            ShowPage(page > _book.BookInfo.FirstPage ? page : _book.BookInfo.FirstPage + 1);
        }

        #endregion

        #region Toolbox

        private void AddToolBox()
        {
            // The toolbox floats on canvasToolBox at 10,10. SetToolBoxBar puts it back there when
            // bar mode ends.
            _toolBox = new ToolBox();
            canvasToolBox.Children.Add(_toolBox);
            Canvas.SetLeft(_toolBox, 10);
            Canvas.SetTop(_toolBox, 10);

            _toolBox.PenToolSelected += SelectPen;
            _toolBox.EraserToolSelected += () => SetEditingMode(InkCanvasEditingMode.EraseByPoint);
            _toolBox.SmartEraserToolSelected += () => SetEditingMode(InkCanvasEditingMode.EraseByStroke);
            // The eraser tip is round, with the size chosen in the toolbox on both axes.
            _toolBox.EraserSizeSelectedEventHandler += () =>
                inkCanvas.EraserShape = new EllipseStylusShape(AppSettingsModel.SelectedEraserSize, AppSettingsModel.SelectedEraserSize);
            _toolBox.ShapesToolSelected += SelectShapes;
            _toolBox.ShapeChangedEventHandler += SelectShapes;
            _toolBox.ClearDrawingsEventHandler += ClearDrawings;
            _toolBox.UndoDrawingEventHandler += Undo;
            _toolBox.RedoDrawingEventHandler += Redo;
            _toolBox.AddEmptyPageEventHandler += OpenBlankPage;
            _toolBox.AddNoteEventHandler += AddNote;
            // A typed page number goes through ShowPage, which ignores numbers outside the book.
            _toolBox.PageNoEneterdEventHandler += ShowPage;
            // Colour and thickness go both to AppSettingsModel, which SelectPen reads back, and
            // straight to the canvas, so the next stroke shows them without reselecting the pen.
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
            // A changed page layout redraws the shown page with the new layout.
            _toolBox.PageDisplayTypeEventHandler += () => ShowPage(_pageNo);
            AddExtras();

            _toolBox.btnKapat.Click += (s, e) => Quit();
            _toolBox.btnMinimize.Click += (s, e) => WindowState = WindowState.Minimized;
            // One handler serves both full-screen buttons and keeps the toolbox icon in step with
            // the window state.
            RoutedEventHandler fullScreen = (s, e) =>
            {
                WindowState = WindowState == WindowState.Maximized ? WindowState.Normal : WindowState.Maximized;
                _toolBox.SetFullScreenIcon(WindowState == WindowState.Maximized);
            };
            _toolBox.btnFullScreen.Click += fullScreen;
            _toolBox.btnSubBoxFullScreen.Click += fullScreen;
            _toolBox.btnHome.Click += (s, e) => ShowHomePage();
            _toolBox.btnSubBoxHome.Click += (s, e) => ShowHomePage();
            _toolBox.btnPages.Click += (s, e) => OpenContents();
            // With EditingMode None the canvas neither collects ink nor erases.
            _toolBox.btnMouse.Click += (s, e) =>
            {
                TmpToolMode = ToolMode.Default;
                SetEditingMode(InkCanvasEditingMode.None);
            };
            // Select mode lets the user lasso strokes and elements on the canvas.
            _toolBox.btnSelectArea.Click += (s, e) =>
            {
                TmpToolMode = ToolMode.Select;
                SetEditingMode(InkCanvasEditingMode.Select);
            };
            _toolBox.btnCrop.Click += (s, e) => CropPage();
            _toolBox.btnScreenSaver.Click += (s, e) => new ScreenSaver { Owner = this }.ShowDialog();
            _toolBox.btnCalculator.Click += (s, e) => new Caclulator { Owner = this }.Show();
            // Zooming steps by a factor of 1.2 from the current scale, and Zoom clamps the result;
            // fit-to-page returns to scale 1.
            _toolBox.btnZoomIn.Click += (s, e) => Zoom(boardScale.ScaleX * 1.2);
            _toolBox.btnZoomOut.Click += (s, e) => Zoom(boardScale.ScaleX / 1.2);
            _toolBox.btnFitToPage.Click += (s, e) => Zoom(1);
            // Back and forward move by PageStep. Past either end of the book ShowPage does
            // nothing.
            _toolBox.btnGeri.Click += (s, e) => ShowPage(_pageNo - PageStep());
            _toolBox.btnIleri.Click += (s, e) => ShowPage(_pageNo + PageStep());
            // The return button swaps back to the previous page. Since ShowPage records the page
            // it leaves, pressing it again goes back once more.
            _toolBox.btnReturn.Click += (s, e) => ShowPage(_returnPageNo);
            _toolBox.btnAboutAndHelp.Click += (s, e) =>
            {
                var about = new AboutAndHelp();
                about.btnKapat.Click += (o, a) => CloseOver(about);
                ShowOver(about);
            };
            _toolBox.btnEtkinlikler.Click += (s, e) => OpenPageActivities();
            // The btnSubBox buttons are the bar's copies of the palette's buttons and do the same.
            _toolBox.btnSubBoxActivity.Click += (s, e) => OpenPageActivities();
            _toolBox.btnSubBoxPages.Click += (s, e) => OpenContents();
            _toolBox.btnSubBoxCrop.Click += (s, e) => CropPage();
            _toolBox.btnSubBoxZoomIn.Click += (s, e) => Zoom(boardScale.ScaleX * 1.2);
            _toolBox.btnSubBoxZoomOut.Click += (s, e) => Zoom(boardScale.ScaleX / 1.2);
            _toolBox.btnSubBoxFitToPage.Click += (s, e) => Zoom(1);
            _toolBox.btnSubBoxMinimize.Click += (s, e) => WindowState = WindowState.Minimized;
        }

        /// <summary>
        /// The book's extras (songs, posters, flash cards...) that hold activities, one button each
        /// in the toolbox's extras panel; a button opens the extra's activities.
        /// </summary>
        private void AddExtras()
        {
            // A book without content or extras adds no buttons.
            foreach (var extra in _book.Content?.Extras ?? new List<EnglsihBookContent>())
            {
                // An entry's own activity is taken when it has one; otherwise the activities of
                // its sub-entries are taken, one level down, in order.
                var activities = extra.ExtrasContent
                    .SelectMany(d => d.Activity != null ? new List<ActivityModel> { d.Activity } : d.ExtrasContent.Where(x => x.Activity != null).Select(x => x.Activity).ToList())
                    .ToList();
                if (!activities.Any())
                    continue;
                var button = new ExtrasButtonControl(extra) { Width = 44, Height = 44, Margin = new Thickness(2), Cursor = Cursors.Hand, Background = Brushes.Transparent };
                // The press is the button's: left to the unpinned toolbox, it starts the toolbox's
                // drag, which takes the mouse, and the release never reaches the button.
                button.MouseLeftButtonDown += (s, e) => e.Handled = true;
                // The button opens the extra's activities at the first one, with all of them to
                // page through.
                button.MouseLeftButtonUp += (s, e) => OpenActivities(activities, activities.First());
                _toolBox.AddExtraSuppliesButton(button);
            }
        }

        /// <summary>
        /// While activities show, the toolbox is the bar along the bottom of the window with their
        /// next, previous and close buttons; otherwise the palette, where the user left it.
        /// </summary>
        private void SetToolBoxBar(bool bar)
        {
            // SubToolBox switches the toolbox's own layout. The window then pins it to the
            // canvas's top-left and stretches it over canvasToolBox.
            _toolBox.SubToolBox = bar;
            Canvas.SetLeft(_toolBox, bar ? 0 : 10);
            Canvas.SetTop(_toolBox, bar ? 0 : 10);
            // NaN width and height give the palette back its natural size.
            _toolBox.Width = bar ? canvasToolBox.ActualWidth : double.NaN;
            _toolBox.Height = bar ? canvasToolBox.ActualHeight : double.NaN;
            if (bar)
            {
                // The dragged palette's transform is set aside and replaced by Identity, so the
                // bar is not shifted. It is put back when bar mode ends.
                _paletteTransform = _toolBox.RenderTransform;
                _toolBox.RenderTransform = Transform.Identity;
            }
            else if (_paletteTransform != null)
                _toolBox.RenderTransform = _paletteTransform;
        }

        /// <summary>
        /// Activities and blank pages take the whole board: the page images hide and the ink canvas
        /// takes the board's size. Uncovered, the canvas follows the page images again.
        /// </summary>
        private void CoverBoard(bool cover)
        {
            // Hidden, not Collapsed, so the page images keep their layout space while they don't
            // show.
            stackPages.Visibility = cover ? Visibility.Hidden : Visibility.Visible;
            // Covered, the canvas takes the scroll area's size at that moment; NaN lets it follow
            // the page images again.
            inkCanvas.Width = cover ? scrollBoard.ActualWidth : double.NaN;
            inkCanvas.Height = cover ? scrollBoard.ActualHeight : double.NaN;
            // A blank page may have left a patterned background on the canvas; uncovering clears
            // it.
            if (!cover)
                inkCanvas.Background = Brushes.Transparent;
            foreach (var element in _pageElements)
                inkCanvas.Children.Remove(element);
            _pageElements.Clear();
            // With no pages given, ShowNotes takes every note off the board. The next ShowPage
            // brings the page's notes back.
            ShowNotes();
        }

        /// <summary>
        /// With the shapes tool, the stroke drawn marks the box of the shape chosen in the shapes
        /// box (AppSettingsModel.SelectedShape) and is replaced by that shape; a line runs from the
        /// stroke's first point to its last.
        /// </summary>
        private void ShapeStroke(object sender, InkCanvasStrokeCollectedEventArgs e)
        {
            // Only the shapes tool with a shape other than Freehand replaces strokes, and a stroke
            // of one point has no box to fill.
            if (TmpToolMode != ToolMode.Shapes || AppSettingsModel.SelectedShape == Shapes.Freehand || e.Stroke.StylusPoints.Count < 2)
                return;
            var points = e.Stroke.StylusPoints.Select(p => p.ToPoint()).ToList();
            // The box spans the stroke's extreme points, whichever way it was drawn.
            var box = new Rect(new Point(points.Min(p => p.X), points.Min(p => p.Y)), new Point(points.Max(p => p.X), points.Max(p => p.Y)));
            // A square takes the shorter side from the box's top-left corner: a 100 by 60 box
            // gives a 60 by 60 square.
            var side = Math.Min(box.Width, box.Height);
            IEnumerable<Point> outline;
            switch (AppSettingsModel.SelectedShape)
            {
                case Shapes.Line:
                    outline = new[] { points.First(), points.Last() };
                    break;
                case Shapes.PolyLine:
                    // Every tenth point is kept, plus the last: a 35-point stroke keeps points 0,
                    // 10, 20, 30 and 34.
                    outline = points.Where((p, i) => i % 10 == 0 || i == points.Count - 1);
                    break;
                case Shapes.Square:
                    outline = Corners(new Rect(box.Left, box.Top, side, side));
                    break;
                case Shapes.Rectangle:
                    outline = Corners(box);
                    break;
                case Shapes.Triangle:
                    // The apex is the middle of the box's top edge, and the outline returns to it
                    // to close.
                    var apex = new Point(box.Left + box.Width / 2, box.Top);
                    outline = new[] { apex, box.BottomRight, box.BottomLeft, apex };
                    break;
                case Shapes.Circle:
                    // A circle is a 72-sided polygon in the box's ellipse, so a wide box gives an
                    // ellipse.
                    outline = Polygon(box, 72, 1);
                    break;
                case Shapes.Pentagon:
                    outline = Polygon(box, 5, 1);
                    break;
                case Shapes.Hexagon:
                    outline = Polygon(box, 6, 1);
                    break;
                default:
                    // Any other shape becomes a star of 10 corners that alternate between full
                    // radius and 0.4 of it, which gives five points.
                    outline = Polygon(box, 10, 0.4);
                    break;
            }
            // The freehand stroke is swapped for the outline, which keeps the stroke's colour and
            // thickness.
            inkCanvas.Strokes.Remove(e.Stroke);
            inkCanvas.Strokes.Add(new Stroke(new StylusPointCollection(outline), e.Stroke.DrawingAttributes));
        }

        private static IEnumerable<Point> Corners(Rect rect)
        {
            // The first corner is repeated so the outline closes.
            return new[] { rect.TopLeft, rect.TopRight, rect.BottomRight, rect.BottomLeft, rect.TopLeft };
        }

        /// <summary>
        /// The corners of a polygon in the ellipse of box, the first at the top; every second corner
        /// of a star lies at innerRatio of the radius. The first corner closes it.
        /// </summary>
        private static IEnumerable<Point> Polygon(Rect box, int corners, double innerRatio)
        {
            // i runs up to corners inclusive, so corners + 1 points come back and the last one
            // equals the first.
            for (var i = 0; i <= corners; i++)
            {
                // The angle starts at -π/2, the top of the box, since y grows downwards. A
                // pentagon in a 100 by 100 box at 0,0 starts at 50,0, and its next corner, at
                // -18°, lies near 97.6,34.5.
                var angle = -Math.PI / 2 + 2 * Math.PI * i / corners;
                // Odd corners take innerRatio. With a ratio of 1 every corner lies on the ellipse.
                var radius = i % 2 == 1 ? innerRatio : 1;
                yield return new Point(box.Left + box.Width / 2 * (1 + radius * Math.Cos(angle)),
                    box.Top + box.Height / 2 * (1 + radius * Math.Sin(angle)));
            }
        }

        private void SetEditingMode(InkCanvasEditingMode mode)
        {
            inkCanvas.EditingMode = mode;
        }

        /// <summary>
        /// Pressing shapes, or picking a shape, draws shapes again after another tool (the pointer
        /// leaves the mode at Default, and an open shapes box does not set it back).
        /// </summary>
        private void SelectShapes()
        {
            TmpToolMode = ToolMode.Shapes;
            SetEditingMode(InkCanvasEditingMode.Ink);
        }

        private void SelectPen()
        {
            // The pen takes the colour and thickness last chosen, and draws as a highlighter while
            // the marker tool is current.
            inkCanvas.DefaultDrawingAttributes.Color = AppSettingsModel.SelectedColor;
            inkCanvas.DefaultDrawingAttributes.Width = AppSettingsModel.SelectedThickness;
            inkCanvas.DefaultDrawingAttributes.Height = AppSettingsModel.SelectedThickness;
            inkCanvas.DefaultDrawingAttributes.IsHighlighter = TmpToolMode == ToolMode.Marker;
            SetEditingMode(InkCanvasEditingMode.Ink);
        }

        private void ClearDrawings()
        {
            // The whole set goes onto _undo before the canvas is emptied, so Undo can bring it
            // back.
            _undo.Push(inkCanvas.Strokes.Clone());
            inkCanvas.Strokes.Clear();
        }

        private void Undo()
        {
            // With nothing drawn and nothing cleared, there is nothing to undo.
            if (inkCanvas.Strokes.Count == 0 && _undo.Count == 0)
                return;
            // On an empty canvas the most recently cleared set comes back as the canvas's strokes.
            if (inkCanvas.Strokes.Count == 0)
            {
                inkCanvas.Strokes = _undo.Pop();
                return;
            }
            // Otherwise the newest stroke is taken off and kept for Redo.
            var last = inkCanvas.Strokes[inkCanvas.Strokes.Count - 1];
            _redo.Push(new StrokeCollection { last });
            inkCanvas.Strokes.Remove(last);
        }

        private void Redo()
        {
            if (_redo.Count == 0)
                return;
            // Redo puts back the stroke Undo took off last. Drawing a stroke since then has
            // emptied _redo.
            inkCanvas.Strokes.Add(_redo.Pop());
        }

        private void Zoom(double scale)
        {
            // The scale is clamped to 0.5–4: zooming in from 3.5 gives 4.2, which is held at 4.
            boardScale.ScaleX = boardScale.ScaleY = Math.Max(0.5, Math.Min(4, scale));
        }

        private void Quit()
        {
            if (CommonService.ShowMessage(Core.Properties.Resources.allania_quitapplicationmessage, "AllaNia",
                    MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
            {
                // A presentation being prepared is offered for saving before the application ends.
                if (CommonService.BookMode == BookModes.PreparePresentation)
                    SavePresentation();
                Application.Current.Shutdown();
            }
        }

        #endregion

        #region Pages

        private int PageStep()
        {
            // With two pages side by side the book moves two pages at a time; in other layouts it
            // moves one.
            return CommonService.PageDisplayType == PageDisplayType.Double ? 2 : 1;
        }

        /// <summary>
        /// Shows a page with its ink, its placed sources, activities, questions and notes, laid out
        /// as the page-layout setting says: one page, two pages side by side (the page and the
        /// next), or one page across the board's width. The page images are kept encoded in
        /// PageResource.
        /// </summary>
        private void ShowPage(int page)
        {
            // Pages up to FirstPage, and past LastPage when the book gives one (LastPage > 0), are
            // ignored, and the shown page stays as it is.
            if (page <= _book.BookInfo.FirstPage || (_book.BookInfo.LastPage > 0 && page > _book.BookInfo.LastPage))
                return;

            // The canvas ink is filed under the page being left before the new page's ink replaces
            // it.
            _pageStrokes[_pageNo] = inkCanvas.Strokes;
            // The page left becomes the return page only on a real change away from a book page.
            // Going from 12 to 20 makes 12 the return page, and returning then makes it 20.
            if (page != _pageNo && _pageNo > _book.BookInfo.FirstPage)
                _returnPageNo = _pageNo;
            _pageNo = page;
            // TmpPageNo follows every page shown. It is the page saved on closing and the one home
            // pages offer.
            TmpPageNo = page;
            inkCanvas.Strokes = _pageStrokes.ContainsKey(page) ? _pageStrokes[page] : new StrokeCollection();
            // Undo and redo never reach across pages.
            _undo.Clear();
            _redo.Clear();

            var twoPages = CommonService.PageDisplayType == PageDisplayType.Double;
            // A page without a BookItems entry still shows, labelled with its number and with no
            // placed sources.
            var item = _book.BookItems.FirstOrDefault(x => x.ItemId == page);
            // In the two-page layout the right page is page + 1. Without an entry for it, one page
            // shows.
            var next = twoPages ? _book.BookItems.FirstOrDefault(x => x.ItemId == page + 1) : null;
            AppSettingsModel.CurrentAndNextPage = Tuple.Create(item, next);
            _toolBox.SetPageNo(item?.ShowPageNo ?? page.ToString());

            // Elements of the page being left are taken off before the new page's are placed.
            foreach (var element in _pageElements)
                inkCanvas.Children.Remove(element);
            _pageElements.Clear();

            imgPage.Source = PageImage(page);
            imgPage2.Source = next != null ? PageImage(page + 1) : null;
            imgPage2.Visibility = next != null ? Visibility.Visible : Visibility.Collapsed;
            // Sizes are set before items are placed, because PageRatio and the right page's offset
            // read imgPage.Width.
            SizePages();

            PlacePageItems(item, page, 0);
            // The right page's items are shifted right by the width of the left page.
            if (next != null)
                PlacePageItems(next, page + 1, imgPage.Width);
            ShowNotes(next != null ? new[] { page, page + 1 } : new[] { page });
        }

        private ImageSource PageImage(int page)
        {
            try
            {
                // The image comes from the resource entry Page<n>.<extension>, whose bytes pass
                // through CommonService.Encrypt before decoding.
                var rm = new ResourceManager(CommonService.Resources.PageResource, Assembly.GetExecutingAssembly());
                using (var ms = new MemoryStream(CommonService.Encrypt(
                           rm.GetObject("Page" + page + "." + AppSettingsModel.PageImageExtension) as byte[])))
                {
                    // OnLoad reads the whole image while the stream is open, so the bitmap stays
                    // valid after the stream is disposed.
                    return BitmapFrame.Create(ms, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                }
            }
            catch (Exception ex)
            {
                // On failure the page shows no image, and SizePages falls back on the book's page
                // size.
                CommonService.ShowError(ex.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
                return null;
            }
        }

        /// <summary>
        /// Single: the whole page fits the board. Double: two pages fit side by side. SingleHalf:
        /// the page takes the board's width, so half of it shows and the rest scrolls.
        /// </summary>
        private void SizePages()
        {
            var source = imgPage.Source as BitmapSource;
            // Aspect is width over height. It comes from the image's pixels, else from the book's
            // page size, else 1/√2 (an A-series portrait page, about 0.707).
            var aspect = source != null && source.PixelHeight > 0 ? (double)source.PixelWidth / source.PixelHeight
                : _book.PageWidth > 0 && _book.PageHeight > 0 ? (double)_book.PageWidth / _book.PageHeight : 1 / Math.Sqrt(2);
            // A 1600 by 900 board with aspect 0.707 gives: Single, min(1600, 636) = 636 wide;
            // Double, min(800, 636) = 636 for each page; SingleHalf, 1600 wide and about 2263
            // high.
            var width = scrollBoard.ActualWidth;
            var height = scrollBoard.ActualHeight;
            switch (CommonService.PageDisplayType)
            {
                case PageDisplayType.SingleHalf:
                    imgPage.Width = width;
                    break;
                case PageDisplayType.Double:
                    imgPage.Width = Math.Min(width / 2, height * aspect);
                    break;
                default:
                    imgPage.Width = Math.Min(width, height * aspect);
                    break;
            }
            // Height follows from width, so the page keeps its shape.
            imgPage.Height = imgPage.Width / aspect;
            imgPage2.Width = imgPage.Width;
            imgPage2.Height = imgPage.Height;
        }

        /// <summary>
        /// How much the page is shrunk or grown on the board, against the page size the book's
        /// positions are given in.
        /// </summary>
        private double PageRatio()
        {
            // Positions in the book data are in the book's page pixels. When PageWidth is not
            // given, the image's pixel width stands for it.
            var pageWidth = _book.PageWidth > 0 ? _book.PageWidth : (imgPage.Source as BitmapSource)?.PixelWidth ?? 0;
            // A page 1000 wide shown at 636 gives 0.636, so a source at X 500 sits at 318. Without
            // any sizes the ratio is 1.
            return pageWidth > 0 && imgPage.Width > 0 ? imgPage.Width / pageWidth : 1;
        }

        private void PlaceOnPage(UIElement element, double left, double top)
        {
            // InkCanvas's attached Left and Top place the element on the canvas.
            InkCanvas.SetLeft(element, left);
            InkCanvas.SetTop(element, top);
            inkCanvas.Children.Add(element);
            // Tracking the element lets ShowPage and CoverBoard take it off again.
            _pageElements.Add(element);
        }

        /// <summary>
        /// Places a page's sources, activities and questions; offsetX is where the page starts on
        /// the board (the right page of two).
        /// </summary>
        private void PlacePageItems(BookActivity item, int pageNo, double offsetX)
        {
            var ratio = PageRatio();
            foreach (var source in item?.Sources ?? new List<ActivitySource>())
            {
                var left = offsetX + source.XPosition * ratio;
                var top = source.YPosition * ratio;
                // While a presentation is being prepared, each source becomes a selection mark
                // instead of its icon. Ticking or unticking a mark edits _presentationSources.
                if (CommonService.BookMode == BookModes.PreparePresentation)
                {
                    var select = new PresentatitonSelectElement(source);
                    if (_presentationSources.Contains(source.SourceId))
                        select.IsSelected = true;
                    select.PresentaitonIsSelected += (data, element) => _presentationSources.Add(((ActivitySource)data).SourceId);
                    select.PresentaitonIsCanceled += (data, element) => _presentationSources.Remove(((ActivitySource)data).SourceId);
                    PlaceOnPage(select, left, top);
                    continue;
                }
                // While a presentation is shown, only its chosen sources appear.
                if (CommonService.BookMode == BookModes.Presentation && _presentation != null && !_presentation.SourceIds.Contains(source.SourceId))
                    continue;
                if (source.IconType == "gizle")
                {
                    PlaceOnPage(new ShowHide(source, ratio, source.Width, source.Height), left, top);
                    continue;
                }
                // Sound, video and link icons get the media element. Other icons pass themselves
                // to OpenSource, so an image can open beside them.
                if (source.IconImage == Enums.Icon.Sound || source.IconImage == Enums.Icon.Video || source.IconImage == Enums.Icon.Link)
                {
                    var media = new PlacedMediaElement(source, top, left);
                    media.IconClicked += (s, t, l) => OpenSource(((PlacedMediaElement)s).ElementTag);
                    PlaceOnPage(media, left, top);
                    continue;
                }
                var placed = new PlacedElement(source, top, left);
                placed.IconClicked += (s, t, l) => OpenSource(((PlacedElement)s).ElementTag, (PlacedElement)s);
                PlaceOnPage(placed, left, top);
            }

            // Each activity icon opens this page's activity list at that activity.
            var pageActivities = _book.BookActivities.Where(x => x.Page == pageNo).ToList();
            foreach (var activity in pageActivities)
            {
                var placed = new PlacedElement(activity, activity.YPosition * ratio, offsetX + activity.XPosition * ratio);
                placed.IconClicked += (s, top, left) => OpenActivities(pageActivities, ((PlacedElement)s).ActivityModel);
                PlaceOnPage(placed, offsetX + activity.XPosition * ratio, activity.YPosition * ratio);
            }

            // Question icons are placed with CommonService's placement coefficient, not the page
            // ratio. Their gap boxes follow the page ratio, like the sources.
            var coefficient = CommonService.QuestionIconPlacementQoefficient;
            foreach (var question in _book.BookQuestions.Where(x => x.Page == pageNo))
            {
                var info = new QuestionInfo(question);
                // The icon's position in grdUstKatman is read at the moment of the click, so the
                // question's screen opens at the icon wherever the board has moved.
                info.MouseLeftButtonUp += (s, e) => OpenQuestion(question, info.TranslatePoint(new Point(), grdUstKatman));
                PlaceOnPage(info, offsetX + question.QuestionPositionLeft * coefficient, question.QuestionPositionTop * coefficient);

                foreach (var gap in question.GapFillingItems ?? new List<GapFillingItemModel>())
                    PlaceOnPage(new GapFillingItem(ratio, gap.Width, gap.Height, GapFillingToolBoxType.FillBlanks), offsetX + gap.X * ratio, gap.Y * ratio);
            }
        }

        /// <summary>
        /// Takes the notes of other pages off the board (a changed note saves itself as it leaves)
        /// and shows the notes kept for pages in the book's Notes folder; a note already shown stays.
        /// </summary>
        private void ShowNotes(params int[] pages)
        {
            // ToList copies the selection first, because the loop removes notes from _notes.
            foreach (var note in _notes.Where(n => !pages.Contains(n.NoteInfo.PageIndex)).ToList())
            {
                _notes.Remove(note);
                CloseOver(note);
            }
            // Notes are matched by file name, so a note already shown is not shown twice.
            var shown = _notes.Select(n => n.NoteInfo.FileName).ToList();
            try
            {
                // The Notes folder is read on each call; with no pages given, no note is shown.
                foreach (var info in Note.ReadNotes(NotesFolder).Where(n => pages.Contains(n.PageIndex) && !shown.Contains(n.FileName)))
                    ShowNote(info);
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        private static string NotesFolder => CommonService.Paths.BaseBookDirectory + "Notes";

        private void ShowNote(Note info)
        {
            // Top-left alignment keeps the note from stretching over grdUstKatman or centring in
            // it.
            var note = new UserNote(info.Left, info.Top)
            {
                NoteInfo = info,
                HorizontalAlignment = HorizontalAlignment.Left,
                VerticalAlignment = VerticalAlignment.Top
            };
            // A note the user closes also leaves _notes, so ShowNotes won't take it off a second
            // time.
            note.NoteIsClosedEventHandler += uc =>
            {
                _notes.Remove(note);
                CloseOver(uc);
            };
            _notes.Add(note);
            ShowOver(note);
        }

        private void OpenContents()
        {
            UserControl contents;
            // Special books list their contents as text; other books show thumbnails at the book's
            // thumbnail size.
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
            // The contents close through the host's button, through Esc, or when a page is picked.
            ShowOver(contents, true);
        }

        private void ContentsPageClicked(UserControl userControl, int pageIndex)
        {
            // The contents close before the page is shown.
            CloseOver(userControl);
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
                // Without a page image, as after an unreadable page, there is nothing to cut.
                if (!(imgPage.Source is BitmapSource page))
                    throw new Exception("Kesilecek sayfa görüntüsü yok.");

                // The page choice is asked only when two pages show; cancelling it ends the crop.
                if (CommonService.PageDisplayType == PageDisplayType.Double && AppSettingsModel.CurrentAndNextPage?.Item2 != null)
                {
                    var select = new SelectPage(_pageNo, _pageNo + 1, AppSettingsModel.CurrentAndNextPage.Item1?.ShowPageNo,
                        AppSettingsModel.CurrentAndNextPage.Item2.ShowPageNo) { Owner = this };
                    if (select.ShowDialog() != true)
                        return;
                }

                // The page is written as a PNG to a new file in the temp folder, named by a fresh
                // GUID so one crop does not overwrite another.
                var file = Path.Combine(Path.GetTempPath(), CommonService.GetGuid(false) + ".png");
                using (var stream = File.Create(file))
                {
                    var encoder = new PngBitmapEncoder();
                    encoder.Frames.Add(BitmapFrame.Create(page));
                    encoder.Save(stream);
                }
                // The crop tool mode is set as the cropped image goes onto the canvas.
                TmpToolMode = ToolMode.Crop;
                var cropped = new CroppedImage(file, inkCanvas);
                // The cropped image sits on the canvas itself, not in _pageElements, so a page
                // change does not remove it; its closed event takes it off.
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

        /// <summary>
        /// Shows a screen over the board. A screen that offers no close path of its own (no close
        /// button or closing event) is shown with hostCloses: it stands in a host with a close
        /// button at the top of a strip on its right, outside the screen (a native window that a
        /// screen hosts, a Flash player or a browser, is drawn over everything in its area), and
        /// Esc closes the topmost such screen.
        /// </summary>
        private void ShowOver(UserControl userControl, bool hostCloses = false)
        {
            if (!hostCloses)
            {
                grdUstKatman.Children.Add(userControl);
                return;
            }
            // The host is a DockPanel: the button docks right, and the screen, added last, fills
            // the rest.
            var close = new Button
            {
                Content = "✕",
                Width = 36,
                Height = 36,
                Margin = new Thickness(8),
                HorizontalAlignment = HorizontalAlignment.Right,
                VerticalAlignment = VerticalAlignment.Top
            };
            close.Click += (s, e) => CloseOver(userControl);
            var host = new DockPanel();
            DockPanel.SetDock(close, Dock.Right);
            host.Children.Add(close);
            host.Children.Add(userControl);
            // The host is stored under its screen, so CloseOver and Esc can find it.
            _hosts[userControl] = host;
            grdUstKatman.Children.Add(host);
        }

        private void CloseOver(UserControl userControl)
        {
            if (_hosts.TryGetValue(userControl, out var host))
            {
                _hosts.Remove(userControl);
                // Emptying the host detaches the screen from it before the host leaves
                // grdUstKatman.
                host.Children.Clear();
                grdUstKatman.Children.Remove(host);
                return;
            }
            // Screens shown without a host are removed directly.
            grdUstKatman.Children.Remove(userControl);
        }

        private void MainWindow_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key != Key.Escape)
                return;
            // Among the hosts still in grdUstKatman, the one with the highest child index is drawn
            // on top. Esc closes only that one, so each press closes one screen.
            var top = _hosts.Where(x => grdUstKatman.Children.Contains(x.Value))
                .OrderBy(x => grdUstKatman.Children.IndexOf(x.Value)).Select(x => x.Key).LastOrDefault();
            // Esc leaves screens without a host to their own close paths.
            if (top == null)
                return;
            CloseOver(top);
            e.Handled = true;
        }

        private string BookFile(string folder, string name)
        {
            // The parts are joined as plain strings, so each folder argument carries its own
            // trailing backslash.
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
                // The source's Type code picks a game first; these cases return before the icon is
                // looked at.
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
                        // This comparison screen has no closing event, so its host closes it.
                        ShowOver(new ComparisonActivity(source), true);
                        return;
                }

                switch (source.IconImage)
                {
                    case Enums.Icon.Video:
                    // An animation that is an .mp4 or .mov file plays in the video player. The
                    // next case, any other animation, opens the Flash player, so the order of
                    // these cases matters.
                    case Enums.Icon.Animation when source.Content.EndsWith(".mp4") || source.Content.EndsWith(".mov"):
                        // Each media kind is read from its own folder under Book. Sounds add .mp3
                        // and images .jpg to the source's Content.
                        var video = new VideoPlayer(BookFile(@"Book\video\", source.Content), true);
                        video.VideoPlayerClosedEventHandler += CloseOver;
                        ShowOver(video);
                        break;
                    case Enums.Icon.Animation:
                        ShowOver(new FlashPlayer(BookFile(@"Book\Animations\", source.Content)), true);
                        break;
                    case Enums.Icon.Sound:
                        var sound = new SoundPlayer(BookFile(@"Book\Sound\", source.Content + ".mp3"), true);
                        sound.SoundPlayerClosedEventHandler += CloseOver;
                        ShowOver(sound);
                        break;
                    case Enums.Icon.Link:
                        ShowOver(new Browser(source), true);
                        break;
                    case Enums.Icon.ImageArray:
                        // The slide set is looked up with the source's Content as its id; when
                        // none matches, null goes to ImageList.
                        var slides = new ImageList(_book.Slides.FirstOrDefault(x => x.Id == source.Content), CommonService.Paths.BaseBookDirectory);
                        slides.SlideClosed += CloseOver;
                        ShowOver(slides);
                        break;
                    case Enums.Icon.Poster:
                        var poster = new Poster(source.Content);
                        poster.PosterClosedEventHandler += CloseOver;
                        ShowOver(poster);
                        break;
                    // An image opened from a page icon is placed on the page just right of the
                    // icon, top edges aligned. As a page element it leaves with the page.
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
                        // Any other icon shows the source's description as a message.
                        CommonService.ShowMessage(source.GetDescription(), "Bilgi", "");
                        break;
                }
            }
            catch (Exception ex)
            {
                // Any failure while opening a screen is reported as an error.
                CommonService.ShowError(ex.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        private void OpenPageActivities()
        {
            // The page's activities are taken, or every activity in the book when the page has
            // none. A book with no activities opens nothing.
            var list = _book.BookActivities.Where(x => x.Page == _pageNo).ToList();
            if (!list.Any())
                list = _book.BookActivities;
            if (list.Any())
                OpenActivities(list, list.First());
        }

        private void OpenActivities(List<ActivityModel> activityList, ActivityModel activity)
        {
            // Only one set of activities is open at a time; a second request is ignored.
            if (_activities != null)
                return;
            try
            {
                CloseHomePage(_homePage);
                // The page's ink is parked and the canvas emptied, because activities use the same
                // canvas; CloseActivities brings the page ink back.
                _pageStrokes[_pageNo] = inkCanvas.Strokes;
                inkCanvas.Strokes = new StrokeCollection();
                CoverBoard(true);
                // The activities get the ink canvas and the toolbox, and start at activity within
                // activityList.
                _activities = new Activities(activityList, inkCanvas, _toolBox, activity);
                _activities.ActivititesClosedEventHandler += CloseActivities;
                _activities.QuestionInfoClickedEventHandler += (model, control) => ShowOver(new ActivityInfo(model), true);
                _activities.AnswerImageClickedEventHandler += (model, control) => control.ShowActivityResult();
                // While ActivityIsShowing is set, OpenBlankPage opens a separate note window
                // instead of covering the board.
                CommonService.ActivityIsShowing = true;
                // The toolbox becomes the bottom bar before the activities are shown.
                SetToolBoxBar(true);
                ShowOver(_activities);
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "ACT", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// The activities leave the board as they found it: their header and content go, the page's
        /// own ink comes back and the book opens at the activity's page.
        /// </summary>
        private void CloseActivities(UserControl userControl)
        {
            CloseOver(userControl);
            CommonService.ActivityIsShowing = false;
            _activities = null;
            // Clearing the canvas's children removes whatever the activities put on it, and any
            // cropped image as well.
            inkCanvas.Children.Clear();
            CoverBoard(false);
            // The parked ink comes back before OpenBookAt, whose ShowPage files the canvas ink
            // under the page again.
            inkCanvas.Strokes = _pageStrokes.ContainsKey(_pageNo) ? _pageStrokes[_pageNo] : new StrokeCollection();
            SetToolBoxBar(false);
            // OpenBookAt redraws the page and places its items again, since covering the board
            // took them off.
            OpenBookAt(TmpPageNo);
        }

        /// <summary>
        /// Opens a question of the page by its kind: the root question, an open-ended or written
        /// answer, a gap-filling exercise, or the answer key with the solution. The written answer's
        /// and the gap-filling exercise's magnifier stands on the question's icon (at), where the
        /// toolbox leaves it free.
        /// </summary>
        private void OpenQuestion(Question question, Point at)
        {
            try
            {
                // A question with a root question also opens the root in its own window, alongside
                // whatever opens for the question itself.
                if (question.RootQuestionId.HasValue)
                {
                    var root = _book.BookQuestions.FirstOrDefault(x => x.QuestionId == question.RootQuestionId.Value);
                    if (root != null)
                        new RootQuestionControl(root) { Owner = this }.Show();
                }

                // Each of these three kinds opens one screen and ends there.
                switch (question.QuestionType)
                {
                    case QuestionType.AcikUclu:
                        ShowOver(new OpenEndAnswer(question) { Answer = question.Answer }, true);
                        return;
                    case QuestionType.YaziliSorulari:
                        ShowOver(new DrawQuestionArea(question.Answer, question.QuestionNo, question.TestId, question.QuestionId, question.Page.ToString())
                            { Margin = new Thickness(at.X, at.Y, 0, 0) }, true);
                        return;
                    case QuestionType.BoslukDoldurma:
                        ShowOver(new GapFillingExercise(question.Answer, question.QuestionNo, question.TestId, question.QuestionId, question.Page.ToString())
                            { Margin = new Thickness(at.X, at.Y, 0, 0) }, true);
                        return;
                }

                // A question with its solution joined opens only that screen.
                if (question.IsSolutionUnitedQuestion)
                {
                    ShowOver(new SolutionUnitedQuestionIcon(question.Answer, question.QuestionNo, question.TestId, question.QuestionId, question.QuestionType), true);
                    return;
                }

                // Options and the solution can both open: a question with options shows both when
                // the book has solutions.
                if (question.OptionsCount > 0)
                {
                    var options = new Options(question.OptionsCount);
                    options.SetOpitons(question);
                    // Reloading the test clears the chosen options.
                    options.ReloadTest += () => options.Clear();
                    ShowOver(options, true);
                }

                // Without a video solution address the stored solution image shows; with one, the
                // remote solution image shows.
                if (_book.BookInfo.Solution)
                    ShowOver(string.IsNullOrEmpty(question.VideoSolutionUrl) ? (UserControl)new SolutionImage(question) : new RemoteSolutionImage(question), true);
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// A new note of the page; it is saved when it leaves the board and shown again with its page.
        /// </summary>
        private void AddNote(int pageNo)
        {
            // The Notes folder is created first; CreateDirectory does nothing when the folder
            // exists.
            Directory.CreateDirectory(NotesFolder);
            // The note gets a fresh GUID file name in the Notes folder, starts empty, and sits a
            // third of the way across and down the board.
            ShowNote(new Note
            {
                FileName = NotesFolder + "\\" + CommonService.GetGuid(false) + ".txt",
                PageIndex = pageNo,
                Left = (int)(BoardWidth / 3),
                Top = (int)(BoardHeight / 3),
                Not = ""
            });
        }

        /// <summary>
        /// Blank pages cover the book page; each keeps its own ink, saved as .isf in the temp folder,
        /// and its own background. Their toolbar stands along the bottom of the board. Over an
        /// activity the note pages open in their own window.
        /// </summary>
        private void OpenBlankPage()
        {
            if (CommonService.ActivityIsShowing)
            {
                new NotePage { Owner = this }.Show();
                return;
            }
            // Only one set of blank pages is open at a time.
            if (_blankPage != null)
                return;
            CommonService.EmptyPageIsOpen = true;
            // As with activities, the page's ink is parked and the canvas emptied for the blank
            // pages.
            _pageStrokes[_pageNo] = inkCanvas.Strokes;
            inkCanvas.Strokes = new StrokeCollection();
            CoverBoard(true);
            _blankPage = new BlankPage { VerticalAlignment = VerticalAlignment.Bottom, HorizontalAlignment = HorizontalAlignment.Center };
            // The first blank page's background is painted at once.
            SetBlankBackground(_blankPage.BlankPageList[0]);
            // Closing restores the board: the canvas is uncovered, the page's ink comes back, and
            // ShowPage places the page's items and notes again.
            _blankPage.BlankPageeIsClosedEventHandler += uc =>
            {
                CloseOver(uc);
                _blankPage = null;
                CommonService.EmptyPageIsOpen = false;
                CoverBoard(false);
                inkCanvas.Strokes = _pageStrokes.ContainsKey(_pageNo) ? _pageStrokes[_pageNo] : new StrokeCollection();
                ShowPage(_pageNo);
            };
            // A new blank page starts with empty ink and its own background.
            _blankPage.AddBlankPageEventHandler += settings =>
            {
                inkCanvas.Strokes = new StrokeCollection();
                SetBlankBackground(settings);
            };
            _blankPage.LoadPageEventHandler += LoadBlankPageInk;
            _blankPage.BackgroundIsChanged += SetBlankBackground;
            _blankPage.SaveDrawing += SaveBlankPageInk;
            _blankPage.SavePage += SaveBlankPageInk;
            _blankPage.DeletePage += (file, index) => File.Delete(InkFile(file));
            // A saved page is reloaded by its index in BlankPageList.
            _blankPage.LoadSavedPage += index => LoadBlankPageInk(_blankPage.BlankPageList[index]);
            ShowOver(_blankPage);
        }

        private static string InkFile(string drawingFileName)
        {
            // The temp folder is created on every call, so saving and loading work even before
            // anything else has made it.
            Directory.CreateDirectory(CommonService.Paths.TempDirectory);
            return CommonService.Paths.TempDirectory + drawingFileName + ".isf";
        }

        private void SaveBlankPageInk(string drawingFileName, int pageIndex)
        {
            // The strokes are written in Ink Serialized Format, which LoadBlankPageInk reads back.
            using (var stream = File.Create(InkFile(drawingFileName)))
                inkCanvas.Strokes.Save(stream);
        }

        /// <summary>
        /// Paints the blank page's background: white, or ruled lines, squares, dots, an isometric
        /// grid or music staves, their spacing narrow, normal or wide.
        /// </summary>
        private void SetBlankBackground(BlankPageSettings settings)
        {
            // Spacing in pixels: 20 for narrow, 45 for wide, 30 otherwise.
            var gap = settings.LineBreak == Breaks.Narrow ? 20.0 : settings.LineBreak == Breaks.Wide ? 45.0 : 30.0;
            // One tile of the pattern, repeated over the canvas. Lined, squared and dotted use a
            // gap by gap square.
            var tile = new Rect(0, 0, gap, gap);
            string data;
            switch (settings.BackgroundType)
            {
                // Lined draws each tile's bottom edge. Squared adds the right edge, which makes a
                // grid.
                case BackgroundTypes.Lined:
                    // Invariant formatting keeps '.' as the decimal point, as the path syntax
                    // needs, whatever the user's culture; a decimal comma would split a number in
                    // two.
                    data = FormattableString.Invariant($"M0 {gap} L{gap} {gap}");
                    break;
                case BackgroundTypes.Squared:
                    data = FormattableString.Invariant($"M0 {gap} L{gap} {gap} M{gap} 0 L{gap} {gap}");
                    break;
                case BackgroundTypes.Dotted:
                    // A dot of radius 1 at the tile's centre, drawn as two half-circle arcs: with
                    // gap 30, from 14,15 to 16,15 and back.
                    data = FormattableString.Invariant($"M{gap / 2 - 1} {gap / 2} A1 1 0 1 1 {gap / 2 + 1} {gap / 2} A1 1 0 1 1 {gap / 2 - 1} {gap / 2}");
                    break;
                case BackgroundTypes.Izometrik:
                    // The isometric tile is gap·√3 wide (about 52 for gap 30), so its diagonals
                    // rise at 30° and, with the bottom line, join the neighbouring tiles into a
                    // triangle grid.
                    tile = new Rect(0, 0, gap * Math.Sqrt(3), gap);
                    data = FormattableString.Invariant($"M0 0 L{tile.Width} {gap} M0 {gap} L{tile.Width} 0 M0 {gap} L{tile.Width} {gap}");
                    break;
                case BackgroundTypes.Music:
                    // Music tiles are three gaps tall and hold five lines half a gap apart. With
                    // gap 30 the lines run at 15 to 75 in a 90-high tile, which leaves 30 between
                    // staves.
                    tile = new Rect(0, 0, gap, gap * 3);
                    data = string.Join(" ", Enumerable.Range(1, 5).Select(i => FormattableString.Invariant($"M0 {i * gap / 2} L{gap} {i * gap / 2}")));
                    break;
                default:
                    // Any other type, Null included, gives plain white with no pattern.
                    inkCanvas.Background = Brushes.White;
                    return;
            }
            var pen = new Pen(Brushes.LightGray, 1);
            var drawing = new DrawingGroup();
            // A white square under the lines makes each tile opaque.
            drawing.Children.Add(new GeometryDrawing(Brushes.White, null, new RectangleGeometry(tile)));
            drawing.Children.Add(new GeometryDrawing(Brushes.LightGray, pen, Geometry.Parse(data)));
            // An absolute viewport and viewbox keep each tile at its pixel size, however large the
            // canvas is.
            inkCanvas.Background = new DrawingBrush(drawing)
            {
                TileMode = TileMode.Tile,
                Viewport = tile,
                ViewportUnits = BrushMappingMode.Absolute,
                Viewbox = tile,
                ViewboxUnits = BrushMappingMode.Absolute
            };
        }

        private void LoadBlankPageInk(BlankPageSettings settings)
        {
            SetBlankBackground(settings);
            // A saved drawing's name is used before the page's working drawing name.
            var file = InkFile(settings.SavedDrawingFileName ?? settings.DrawingFileName);
            // A page with no ink file yet starts with no ink.
            if (!File.Exists(file))
            {
                inkCanvas.Strokes = new StrokeCollection();
                return;
            }
            // The strokes are read back from the ISF file.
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
                // ExamManager's folder and list file are static, so they are set here before the
                // selector opens; the folder is created if it does not exist.
                ExamManager.ExamMainFolder = CommonService.Paths.BaseBookDirectory + "Exams\\";
                ExamManager.ExamDataFile = ExamManager.ExamMainFolder + "Exams.txt";
                Directory.CreateDirectory(ExamManager.ExamMainFolder);
                // The selector is modal and gets the book's questions and class name.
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
            // Opening a presentation switches to presentation mode and opens the book at the
            // lowest page that holds any of its sources, or at the first page when no page does.
            screen.OpenPresentationClicked += (data, window) =>
            {
                _presentation = (PresentationData)data;
                CommonService.BookMode = BookModes.Presentation;
                ((Window)window).Close();
                OpenBookAt(_book.BookItems.Where(x => x.Sources.Any(y => _presentation.SourceIds.Contains(y.SourceId)))
                    .Select(x => x.ItemId).DefaultIfEmpty(_book.BookInfo.FirstPage + 1).Min());
            };
            // Editing loads the saved source ids as the selection and opens the book at its first
            // page in preparing mode; SavePresentation ends that mode.
            screen.EditPresentationClicked += (data, window) =>
            {
                _presentation = (PresentationData)data;
                _presentationSources = new HashSet<int>(_presentation.SourceIds);
                CommonService.BookMode = BookModes.PreparePresentation;
                ((Window)window).Close();
                OpenBookAt(_book.BookInfo.FirstPage + 1);
            };
            // Closing the presentation screen sets the book back to normal mode.
            screen.PresentationScreenIsClosed += () => CommonService.BookMode = BookModes.Normal;
            screen.ShowDialog();
        }

        /// <summary>
        /// Ends preparing a presentation: the user keeps the sources chosen on its pages (they are
        /// saved with it in Presentations.json) or drops them.
        /// </summary>
        private void SavePresentation()
        {
            var dialog = new CancelSave { Owner = this };
            // Sources are written only when the user confirms and a presentation is being
            // prepared.
            if (dialog.ShowDialog() == true && _presentation != null)
            {
                _presentation.SourceIds = _presentationSources.ToList();
                // Presentation.SavePresentation returns false when the presentation is not among
                // the saved ones, and the user is told.
                if (!Presentation.Presentation.SavePresentation(_presentation))
                    CommonService.ShowError("Sunum kaydedilemedi: kayıtlı sunumlar arasında bulunamadı.", "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
            // Confirmed or not, the book goes back to normal mode and the presentation is dropped.
            CommonService.BookMode = BookModes.Normal;
            _presentation = null;
        }

        #endregion
    }
}
