/*
 * Hosts a multi-page note window: it keeps an ordered list of page settings with one current
 * index, draws the current page's ruled or dotted background onto a canvas layer, and hands
 * drawing storage to subscribers through events. Every change of the current index goes through
 * BlankPageIndexNow, which first raises SaveDrawing for the page being left and then refreshes the
 * page counter. Because of this, adding, removing and stepping between pages all save before they
 * switch. After a switch, LoadPageEventHandler or AddBlankPageEventHandler passes the new page's
 * settings to the host. The constructor seeds one page, and RemoveBlankPage adds a fresh one when
 * the last is removed, so these methods never leave the list empty.
 */
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Shapes;
using System.Windows.Input;
using System.Globalization;

namespace AllaNia.Core.UserControls
{
    /// <summary>
    /// NotePage.xaml etkileşim mantığı
    /// </summary>
    public partial class NotePage : Window
    {
        private enum SecondArgumentAction
        {
            None,
            Add,
            Substract,
            Multiply,
            Divide,
            Percent,
            Clear
        }


        /// <summary>
        /// Applies the app's background setting to brdtestTool once the window has loaded,
        /// repeating the call the constructor makes.
        /// </summary>
        private void NotePage_Loaded(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SetBg(brdtestTool);
        }

        #region Events

        public event CloseObjectEventDelegate BlankPageeIsClosedEventHandler;

        /// <summary>
        /// Raised after a page is appended and made current, carrying that page's settings.
        /// </summary>
        public event BackgroundIsChangedEventHandler AddBlankPageEventHandler;

        public event BackgroundIsChangedEventHandler BackgroundIsChanged;

        /// <summary>
        /// Raised after navigation or removal with the settings of the page that is now current, so
        /// the host can load its drawing.
        /// </summary>
        public event BackgroundIsChangedEventHandler LoadPageEventHandler;

        /// <summary>
        /// Raised by the BlankPageIndexNow setter with the drawing file name and index of the page
        /// being left, so the host can store its canvas before another page is shown.
        /// </summary>
        public event SaveDrawingEventHandler SaveDrawing;

        public event SaveDrawingEventHandler SavePage;

        public event LoadSavedPageEventHandler LoadSavedPage;

        public event SaveDrawingEventHandler DeletePage;
        #endregion

        private SecondArgumentAction _operator;
        private double _value;
        private double _memValue;

        /// <summary>
        /// Pages in display order; _currentIndex points into it, and the page counter shows its
        /// Count.
        /// </summary>
        public List<BlankPageSettings> BlankPageList;

        /// <summary>
        /// Current page index; setting it is the single path for switching pages, and it saves the
        /// outgoing page whenever the old index still addresses an entry.
        /// </summary>
        public int BlankPageIndexNow
        {
            get
            {
                return _currentIndex;
            }
            set
            {
                // The bounds check is what lets RemoveBlankPage skip this save by moving
                // _currentIndex to or past the end of the list.
                if (BlankPageList.Count > _currentIndex)
                {
                    SaveDrawing?.Invoke(
                        BlankPageList[_currentIndex].DrawingFileName,
                        _currentIndex);
                }

                _currentIndex = value;
                // Shows a one-based position: index 0 of 3 pages reads 1/3.
                txtSayfaNow.Text = (_currentIndex + 1) + "/" + BlankPageList.Count;
            }
        }

        private int _currentIndex;

        /// <summary>
        /// Culture decimal separator, read once when the window is created.
        /// </summary>
        private readonly string _decimalDelimiter =
            CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator;

        public NotePage()
        {
            InitializeComponent();

            // Sets a shared flag in CommonService marking that an empty-page window is open.
            CommonService.EmptyPageIsOpen = true;

            // Starts with one page at normal spacing, no background and a fresh drawing file name,
            // so index 0 is valid from the start.
            BlankPageList = new List<BlankPageSettings>()
            {
                new BlankPageSettings
                {
                    LineBreak = Breaks.Normal,
                    BackgroundType = BackgroundTypes.Null,
                    DrawingFileName = CommonService.GetGuid(false)
                }
            };

            AppSettingsModel.SetBg(brdtestTool);
        }

        private void btnAddBlankPage_Click(object sender, RoutedEventArgs e)
        {
            var settings = new BlankPageSettings
            {
                LineBreak = Breaks.Normal,
                DrawingFileName = CommonService.GetGuid(false),
                BackgroundType = BackgroundTypes.Null
            };

            AddBlankPage(settings);
        }

        public void AddBlankPage(BlankPageSettings pageSettings)
        {
            BlankPageList.Add(pageSettings);
            // Going through the setter saves the page shown before, then IndexOf locates the entry
            // just appended and makes it current.
            BlankPageIndexNow = BlankPageList.IndexOf(pageSettings);
            AddBlankPageEventHandler?.Invoke(BlankPageList[BlankPageIndexNow]);
        }

        public void RemoveBlankPage(string drawingFileName)
        {
            // Matches on either the saved or the working drawing file name, the same pair
            // btnDeletePage_Click sends out; only the first match is removed.
            var removePage = BlankPageList.FirstOrDefault
                (
                    c => c.SavedDrawingFileName == drawingFileName
                    || c.DrawingFileName == drawingFileName
                );

            var index = _currentIndex;
            // When the shown page is removed, the index moves past the end so the setter does not
            // save the canvas under the page that takes its place.
            if (BlankPageList.IndexOf(removePage) == index) _currentIndex = BlankPageList.Count;

            BlankPageList.Remove(removePage);

            // When a page after the first was shown, the one before it becomes current. Example:
            // with three pages, showing index 2 and removing it sets _currentIndex to 3 and the
            // list drops to 2. The setter's 2 > 3 check then skips the save, and index 1 is
            // loaded.
            if (index > 0)
            {
                BlankPageIndexNow = index - 1;
                LoadPageEventHandler?.Invoke(BlankPageList[BlankPageIndexNow]);
                return;
            }

            // The old position was 0, so the new first page is shown if any pages remain.
            if (BlankPageList.Count > 0)
            {
                BlankPageIndexNow = 0;
                LoadPageEventHandler?.Invoke(BlankPageList[BlankPageIndexNow]);
                return;
            }

            // Removing the only page empties the list, so a fresh page is added. _currentIndex was
            // set to 1 before the removal, so inside AddBlankPage the setter's 1 > 1 check skips
            // the save.
            var item = new BlankPageSettings
            {
                LineBreak = Breaks.Normal,
                DrawingFileName = CommonService.GetGuid(false),
                BackgroundType = BackgroundTypes.Null
            };
            AddBlankPage(item);
        }

        #region Change Background
        /// <summary>
        /// Redraws canvasSubLayer for the current page. It clears the layer, then fills the
        /// window's ActualWidth by ActualHeight with a pattern spaced by the page's LineBreak. A
        /// Null background matches no branch, so the layer just stays cleared.
        /// </summary>
        private void ChangeBackground()
        {
            canvasSubLayer.Children.Clear();

            var greyBrush = new SolidColorBrush(Color.FromRgb(180, 180, 180));
            var darkGreyBrush = new SolidColorBrush(Color.FromRgb(75, 75, 75));

            var size = 3.0;
            var lineThickness = 0.5;

            // The Breaks value is cast straight to a spacing in device-independent units, so the
            // enum's numeric values set the gap sizes.
            var lineSpaceMultiplier = (int)BlankPageList[BlankPageIndexNow].LineBreak;
            var lineSpace = (double)lineSpaceMultiplier;

            if (BlankPageList[BlankPageIndexNow].BackgroundType == BackgroundTypes.Dotted)
            {
                // Dotted: 3-unit dots on a square grid, one every lineSpace on both axes, starting
                // at the top-left corner.
                for (var i = 0.0; i < ActualWidth; i += lineSpace)
                {
                    for (var j = 0.0; j < ActualHeight; j += lineSpace)
                    {
                        var ellipse = new Ellipse
                        {
                            Width = size,
                            Height = size,
                            Fill = greyBrush
                        };
                        Canvas.SetLeft(ellipse, i);
                        Canvas.SetTop(ellipse, j);
                        canvasSubLayer.Children.Add(ellipse);
                    }
                }
            }

            else if (BlankPageList[BlankPageIndexNow].BackgroundType == BackgroundTypes.Izometrik)
            {

                // Isometric: columns lineSpace·√3 apart and rows lineSpace apart, with a second
                // dot per cell shifted half a column right and half a row down. Each shifted dot
                // lies sqrt(3/4 + 1/4)·lineSpace = lineSpace from its neighbours, which gives an
                // equilateral triangle lattice. With lineSpace 20, columns are about 34.64 apart
                // and the extra dot sits at (17.32, 10) within the cell.
                for (var x = 0.0; x < ActualWidth; x += lineSpaceMultiplier * Math.Sqrt(3))
                {
                    for (var y = 0.0; y < ActualHeight; y += lineSpaceMultiplier)
                    {
                        var ellipse = new Ellipse
                        {
                            Width = size,
                            Height = size,
                            Fill = greyBrush
                        };
                        Canvas.SetLeft(ellipse, x);
                        Canvas.SetTop(ellipse, y);
                        canvasSubLayer.Children.Add(ellipse);

                        var ellipse2 = new Ellipse
                        {
                            Width = size,
                            Height = size,
                            Fill = greyBrush
                        };
                        Canvas.SetLeft(ellipse2, x + lineSpace * Math.Sqrt(3) / 2);
                        Canvas.SetTop(ellipse2, y + lineSpace / 2);
                        canvasSubLayer.Children.Add(ellipse2);
                    }
                }

            }

            else if (BlankPageList[BlankPageIndexNow].BackgroundType == BackgroundTypes.Squared)
            {
                // Squared: full-height vertical lines every lineSpace, then full-width horizontal
                // lines every lineSpace.
                double lineX = 0;
                while (lineX < ActualWidth)
                {
                    var lineY = new Line
                    {
                        Stroke = darkGreyBrush,
                        StrokeThickness = lineThickness,
                        X1 = lineX,
                        X2 = lineX,
                        Y1 = 0.0,
                        Y2 = ActualHeight
                    };
                    canvasSubLayer.Children.Add(lineY);

                    lineX += lineSpace;
                }

                double lineYY = 0;
                while (lineYY < ActualHeight)
                {
                    var horizontalLine = new Line
                    {
                        Stroke = darkGreyBrush,
                        StrokeThickness = lineThickness,
                        X1 = 0.0,
                        X2 = ActualWidth,
                        Y1 = lineYY,
                        Y2 = lineYY
                    };
                    canvasSubLayer.Children.Add(horizontalLine);

                    lineYY += lineSpace;
                }

                CommonService.DoEvents();
            }

            else if (BlankPageList[BlankPageIndexNow].BackgroundType == BackgroundTypes.Lined)
            {
                // Lined: full-width horizontal rules only, lineSpace apart.
                double line = 0;
                while (line < ActualHeight)
                {
                    var lineY = new Line
                    {
                        Stroke = darkGreyBrush,
                        StrokeThickness = lineThickness,
                        X1 = 0.0,
                        X2 = ActualWidth,
                        Y1 = line,
                        Y2 = line
                    };
                    canvasSubLayer.Children.Add(lineY);

                    line += lineSpace;
                }

                CommonService.DoEvents();
            }

            else if (BlankPageList[BlankPageIndexNow].BackgroundType == BackgroundTypes.Music)
            {
                // Music: staves of five lines. Lines are staffGap apart, and after every fifth
                // line an extra lineSpace is added. With lineSpace 20, lines fall at 0, 12, 24, 36
                // and 48, and the next staff starts at 80.
                var staffSetCount = 0;

                var staffGap = lineSpace * 0.6;

                var line = 0.0;

                while (line < ActualHeight)
                {
                    var lineY = new Line
                    {
                        Stroke = darkGreyBrush,
                        StrokeThickness = lineThickness,
                        X1 = 0.0,
                        X2 = ActualWidth,
                        Y1 = line,
                        Y2 = line
                    };
                    canvasSubLayer.Children.Add(lineY);

                    line += staffGap;
                    staffSetCount++;

                    if (staffSetCount % 5 == 0)
                    {
                        line += lineSpace;
                    }
                }
            }
        }
        #endregion

        #region Events
        /// <summary>
        /// Each background button stores the type on the current page's settings and redraws at
        /// once.
        /// </summary>
        private void btnDottedPage_Click(object sender, RoutedEventArgs e)
        {
            BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Dotted;
            ChangeBackground();
        }

        private void btnBlankPage_Click(object sender, RoutedEventArgs e)
        {
            BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Null;
            ChangeBackground();
        }

        /// <summary>
        /// The spacing buttons change only LineBreak and redraw, keeping the page's chosen
        /// background type.
        /// </summary>
        private void btnAralikDar_Click(object sender, RoutedEventArgs e)
        {
            BlankPageList[_currentIndex].LineBreak = Breaks.Narrow;
            ChangeBackground();
        }

        private void btnAralikNormal_Click(object sender, RoutedEventArgs e)
        {
            BlankPageList[_currentIndex].LineBreak = Breaks.Normal;
            ChangeBackground();
        }

        private void btnAralikGenis_Click(object sender, RoutedEventArgs e)
        {
            BlankPageList[_currentIndex].LineBreak = Breaks.Wide;
            ChangeBackground();
        }

        private void btnSquaredPaper_Click(object sender, RoutedEventArgs e)
        {
            BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Squared;
            ChangeBackground();
        }

        private void btnIzometrik_Click(object sender, RoutedEventArgs e)
        {
            BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Izometrik;
            ChangeBackground();
        }

        private void btnSatirCizgili_Click(object sender, RoutedEventArgs e)
        {
            BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Lined;
            ChangeBackground();
        }

        private void btnMusicPage_Click(object sender, RoutedEventArgs e)
        {
            BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Music;
            ChangeBackground();
        }
        #endregion

        /// <summary>
        /// Stops at the first page; otherwise the setter saves the current page before
        /// LoadPageEventHandler hands over the previous one.
        /// </summary>
        private void btnPrevious_Click(object sender, RoutedEventArgs e)
        {
            if (BlankPageIndexNow <= 0)
            {
                return;
            }

            BlankPageIndexNow--;


            LoadPageEventHandler?.Invoke(BlankPageList[BlankPageIndexNow]);
        }

        private void btnNext_Click(object sender, RoutedEventArgs e)
        {
            // Stops at the last page; stepping forward never appends a page.
            if (BlankPageIndexNow >= (BlankPageList.Count - 1))
            {
                return;
            }

            BlankPageIndexNow++;

            LoadPageEventHandler?.Invoke(BlankPageList[BlankPageIndexNow]);
        }

        /// <summary>
        /// Sends the working drawing file name with the current index and changes no page state.
        /// </summary>
        private void btnSavePage_Click(object sender, RoutedEventArgs e)
        {
            SavePage?.Invoke(
                BlankPageList[_currentIndex].DrawingFileName,
                _currentIndex);
        }

        private void btnLoadSavedPage_Click(object sender, RoutedEventArgs e)
        {
            // Passes only the current index; the host decides what to load into it.
            LoadSavedPage?.Invoke(_currentIndex);
        }

        private void btnDeletePage_Click(object sender, RoutedEventArgs e)
        {
            // Prefers SavedDrawingFileName when set, otherwise DrawingFileName, matching the two
            // names RemoveBlankPage searches.
            DeletePage?.Invoke(
                BlankPageList[_currentIndex].SavedDrawingFileName != null
                    ? BlankPageList[_currentIndex].SavedDrawingFileName
                    : BlankPageList[_currentIndex].DrawingFileName,
                _currentIndex);
        }
        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
        /// <summary>
        /// Only the left button starts DragMove, which needs the left button held down and lets the
        /// user move the window by dragging.
        /// </summary>
        private void _MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (e.ChangedButton != MouseButton.Left)
            {
                return;
            }

            DragMove();
        }
    }
}
