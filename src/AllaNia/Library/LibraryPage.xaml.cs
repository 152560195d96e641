/*
 * Runs the library window. On load it reads settings and an expiry date from embedded resources
 * and may show a splash animation; Load then builds the decrypted background, three shelf panels
 * and the logo, and loads the local book list. From there it opens a single book directly, shows
 * the local shelves, or fetches the publisher's web catalogue. Books from either source go through
 * one pipeline: CalculateLibraryDocumentSize scales each cover from its paper size,
 * CalculateLibraryBookPosition gives each book a page and shelf, and FillShelves creates UserBook
 * controls for the current page. The filter, paging, tab and delete handlers share _activeWindow,
 * _bookList, _webBookList, the selected class and branch, and the page index, resetting or
 * recomputing them before redrawing. Opening a local book sets shared paths on CommonService and
 * replaces this window with MainWindow, and the web catalogue goes through LoginOk when the
 * library is password protected.
 */
using Newtonsoft.Json;
using AllaNia.Core;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Extensions;
using AllaNia.Core.Models;
using AllaNia.Core.PublService;
using AllaNia.Core.Services;
using AllaNia.Core.UserControls;
using AllaNia.Library.UserControls;
using AllaNia.Login;
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Interop;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Media.Imaging;
using Color = System.Windows.Media.Color;

namespace AllaNia.Library
{
    using Library = AllaNia.Core.Models.Library;

    /// <summary>
    /// Interaction logic for LibraryPage.xaml
    /// </summary>
    public partial class LibraryPage
    {
        /// <summary>
        /// Which source the shelves show: Local uses Library.Books and Web uses the downloaded
        /// publisher catalogue. FillShelves, the delete handler, filtering and both tab buttons
        /// branch on it. DisplayAllBooks sets it to Web before fetching and back to Local on
        /// failure.
        /// </summary>
        private WindowType _activeWindow = WindowType.Local;
        private bool _isEditMode;

        /// <summary>
        /// Switching edit mode repaints the edit button, shows or hides the delete buttons on local
        /// books now on the shelves, and mirrors the flag in CommonService.LibraryInEditMode. Book
        /// clicks and filter clicks are refused while it is true.
        /// </summary>
        private bool IsEditMode
        {
            get { return _isEditMode; }
            set
            {
                _isEditMode = value;
                if (_isEditMode)
                {
                    // With integer arithmetic 255 * 40 / 100 gives alpha 102, a translucent white
                    // that marks a button as active; the same value highlights the selected tab
                    // button elsewhere.
                    btnDuzenle.Background = new SolidColorBrush(Color.FromArgb(255 * 40 / 100, 255, 255, 255));
                    SetDeleteIcon(true);
                    CommonService.LibraryInEditMode = true;
                }
                else
                {
                    // 255 / 100 is evaluated first and gives 2, so the alpha is 2 and the white is
                    // almost fully transparent, the inactive look used for buttons across this
                    // window.
                    btnDuzenle.Background = new SolidColorBrush(Color.FromArgb(255 / 100 * 1, 255, 255, 255));
                    SetDeleteIcon(false);
                    CommonService.LibraryInEditMode = false;
                }
            }
        }

        #region Kitaplık Bilgileri
        /// <summary>
        /// RenderShelves fills this with exactly three horizontal panels, top to bottom, and a
        /// book's ShelfIndex is an index into this list. FillShelves and SetDeleteIcon cast every
        /// child to UserBook.
        /// </summary>
        private readonly List<StackPanel> _stackShelfs = new List<StackPanel>();
        /// <summary>
        /// Height in pixels of the tallest cover; Load sets it to 116 before any sizing runs.
        /// </summary>
        private int _bookMaxShelfHeight;
        /// <summary>
        /// Zero-based page shown now; FillShelves displays it one-based in txtSayfaNow.
        /// </summary>
        private int _pageIndexNow;
        private int _totalPageCount = 1;
        /// <summary>
        /// Used both as the distance from the top of the background to the first shelf and as the
        /// spacing between shelves, so shelves sit at 162, 324 and 486. It also centres the logo in
        /// the strip above the first shelf.
        /// </summary>
        private const int FirstShelfTop = 162;
        /// <summary>
        /// Empty means no class filter; picking "-Tümü-" from the list maps back to empty.
        /// </summary>
        private string _selectedClass = "";
        private string _selectedBranch = "";
        /// <summary>
        /// Books currently laid out, possibly a filtered copy. _webBookList keeps the full web
        /// catalogue so filters can be reapplied to it.
        /// </summary>
        private List<DocumentClass> _bookList = new List<DocumentClass>();
        private List<DocumentClass> _webBookList = new List<DocumentClass>();
        #endregion

        private LibrarySetting _librarySetting;

        /// <summary>
        /// A Windows Forms timer raises Tick on the thread that created it, so timer_Tick can call
        /// Load and touch WPF controls directly.
        /// </summary>
        private System.Windows.Forms.Timer _timer;

        /// <summary>
        /// Load sets both with a trailing backslash so file names can be appended directly.
        /// </summary>
        private string _exeDirectory;
        private string _libraryDirectory;
        

        public LibraryPage()
        {
            InitializeComponent();
            
            Loaded += libraryPage_Loaded;
            MouseLeftButtonDown += libraryPage_MouseLeftButtonDown;
        }

        /// <summary>
        /// Settings must load first because everything after reads _librarySetting. Library.IsLoad
        /// then decides whether the splash is shown or Load runs at once.
        /// </summary>
        private void libraryPage_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                #region Temp klasöründe eski indifilmiş eski dosyalar varsa - Bunları temizleyen metod. Background olarak çalışır.

                ClearOldDownloadedFiles(); 

                #endregion

                // ResourceManager reads the resources by name from the assembly, and GetObject
                // returns null for a missing name, which the null checks below handle.
                var rm = new System.Resources.ResourceManager(CommonService.Resources.SettingsResource, System.Reflection.Assembly.GetExecutingAssembly());

                var settingBytes = rm.GetObject("Settings.ini") as Byte[];
                var expireDate = rm.GetObject("expireDate");

                // The type check skips a missing or non-DateTime value and leaves
                // AppSettingsModel.ExpireDateTime unchanged.
                if (expireDate is DateTime)
                {
                    DateTime dt = (DateTime)expireDate;
                    AppSettingsModel.ExpireDateTime = dt;
                }

                if (settingBytes != null)
                {
                    // The settings text is decoded with the system ANSI code page and passed to
                    // SettingService.LoadSettings one line per element. If the text uses Windows
                    // line endings, each line keeps a trailing carriage return.
                    string settingInner = Encoding.Default.GetString(settingBytes);
                    var settingInnerSplit = settingInner.Split('\n');

                    _librarySetting = SettingService.LoadSettings(settingInnerSplit);
                }

                // Without settings the window cannot be built, so the application shuts down. The
                // return keeps the rest of the handler from dereferencing the null setting.
                if (_librarySetting == null)
                {
                    Application.Current.Shutdown();
                    return;
                }

                if (!_librarySetting.ShowLogoOnStart)
                {
                    imgLogo.Visibility = Visibility.Hidden;
                }

                if (_librarySetting.FieldSelectionIsActive)
                {
                    expAlan.Visibility = Visibility.Visible;
                }

                // When no splash is wanted, IsLoad is set so the check below calls Load at once.
                // Otherwise the main grid is swapped for the splash grid and IsLoad is still false
                // at that check.
                if (!_librarySetting.ShowLogoOnStart)
                {
                    Library.IsLoad = true;
                }
                else
                {
                    grdAnaSayfa.Visibility = Visibility.Hidden;
                    grdSplash.Visibility = Visibility.Visible;
                }

                if (Library.IsLoad)
                {
                    Load();
                }
                else
                {
                    // Set before the splash runs, so a later LibraryPage in the same process skips
                    // the splash and loads directly.
                    Library.IsLoad = true;

                    var cemberRotate = TryFindResource("cemberRotate") as Storyboard;

                    // Without the storyboard resource there is nothing to animate. The code waits
                    // 1.5 seconds on the UI thread, then invokes an empty action at Background
                    // priority, a common idiom that lets pending higher-priority work such as
                    // rendering run before Load.
                    if (cemberRotate == null)
                    {
                        Thread.Sleep(1500);
                        System.Windows.Application.Current.Dispatcher.Invoke(System.Windows.Threading.DispatcherPriority.Background, new Action(() =>
                                { }));
                        Load();
                    }
                    else
                    {
                        // With the animation running, the 3200 ms timer is started; timer_Tick
                        // stops it on its first tick and calls Load, which hides the splash.
                        cemberRotate.Begin();

                        _timer = new System.Windows.Forms.Timer();
                        _timer.Tick += timer_Tick;
                        _timer.Interval = 3200;
                        _timer.Enabled = true;
                        _timer.Start();
                    }
                }

                CommonService.DoEvents();
            }
            catch (Exception ex)
            {
                // A failure during start-up is reported with code E669 rather than closing the
                // window.
                CommonService.ShowMessage(ex.Message, "", "E669");
            }
        }

        /// <summary>
        /// Offline this returns false. A missing VersiyonExe.inf returns true, and otherwise the
        /// file's whole text is compared exactly with the published AppVersion string, so
        /// surrounding whitespace also counts as a difference. Any exception gives false. It relies
        /// on _exeDirectory, which Load sets.
        /// </summary>
        private bool IsUpdateAvailable()
        {
            try
            {
                if (!CommonService.IsOnline())
                {
                    return false;
                }

                var file = _exeDirectory + "VersiyonExe.inf";

                if (!File.Exists(file))
                {
                    return true;
                }

                var client = new VideoSolutionClient();

                var uygulamaBilgisi = client.GetUygulamaPublishInfo(_librarySetting.LicenseCompanyId, 1);

                bool guncellemeVar = File.ReadAllText(file, Encoding.Default) != uygulamaBilgisi.AppVersion.ToString();

                return guncellemeVar;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        /// <summary>
        /// Starts Updater.exe from the executable folder through the shell and reports success
        /// after a 200 ms pause, without waiting for the updater itself. A missing updater or a
        /// failed start is shown with code E555 and returns false.
        /// </summary>
        private bool Update()
        {
            try
            {
                var file = _exeDirectory + "Updater.exe";

                if (!File.Exists(file))
                {
                    throw new Exception("Updater.exe dosyasın bulunamadığından güncelleme yapılamıyor.");
                }

                var process = new Process
                {
                    StartInfo = { UseShellExecute = true, FileName = file }
                };
                process.Start();
                Thread.Sleep(200);
                return true;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E555");
                return false;
            }
        }

        /// <summary>
        /// The Version.library resource holds a DateTime tick count as text. The label is V, the
        /// last digit of the year, then the two-digit month and day: a year ending in 4, month 3
        /// and day 7 give "V4.0307". A missing resource leaves the label unchanged, and a parse
        /// error is swallowed.
        /// </summary>
        private void ShowLibraryVersion()
        {
            try
            {
                var rm = new System.Resources.ResourceManager(CommonService.Resources.LibraryResource, System.Reflection.Assembly.GetExecutingAssembly());
                var inByte = rm.GetObject("Version.library") as Byte[];

                if (inByte == null)
                {
                    return;
                }

                var reader = new StreamReader(new MemoryStream(inByte));
                string dateData = reader.ReadToEnd();
                DateTime hataDosyasiOlusturmaTarihi = new DateTime(long.Parse(dateData));

                txtVersiyon.Text = ($"V{(hataDosyasiOlusturmaTarihi.Year % 10)}.{hataDosyasiOlusturmaTarihi.Month:D2}{hataDosyasiOlusturmaTarihi.Day:D2}");
            }
            catch (Exception ex)
            {

            }
        }

        /// <summary>
        /// With sadeceButonuBelirginlestir true, only the tab buttons are repainted and the mode
        /// set to Local. Callers use this to fall back after DisplayAllBooks fails without
        /// redrawing the shelves. Otherwise the local books are sorted by ClassNo and run through
        /// filters, sizing, placement and drawing, in that order because each step reads what the
        /// one before wrote.
        /// </summary>
        private void ShowLocalLibrary(bool sadeceButonuBelirginlestir = false)
        {
            _activeWindow = WindowType.Local;
            btnIndirilenler.Background = new SolidColorBrush(Color.FromArgb(255 * 40 / 100, 255, 255, 255));
            btnTumu.Background = new SolidColorBrush(Color.FromArgb(255 / 100 * 1, 255, 255, 255));
            if (sadeceButonuBelirginlestir)
            {
                return;
            }

            _bookList = Library.Books;
            // The null-conditional keeps a null Books list null; sizing and placement then return
            // early and FillShelves only clears the shelves.
            _bookList = _bookList?.OrderBy(x => x.BaseDocument.BookContent.ClassNo).ToList();

            FillFilters();
            CalculateLibraryDocumentSize(_bookList);
            CalculateLibraryBookPosition(_bookList);
            FillShelves(_bookList, _pageIndexNow);
        }

        /// <summary>
        /// Stopping first makes the tick one-shot, so Load runs once even though the interval would
        /// repeat.
        /// </summary>
        private void timer_Tick(object sender, EventArgs e)
        {
            _timer.Stop();
            _timer.Enabled = false;
            Load();
        }

        /// <summary>
        /// Only controls whose DocumentInfo.LocalDocument is true are changed; other books keep
        /// whatever button visibility UserBook gave them.
        /// </summary>
        public void SetDeleteIcon(bool showDeleteIcon)
        {
            if (showDeleteIcon)
            {
                foreach (var sp in _stackShelfs)
                {
                    foreach (UserBook ctrlKitap in sp.Children)
                    {
                        if (!ctrlKitap.DocumentInfo.LocalDocument)
                        {
                            continue;
                        }
                        ctrlKitap.brdButonlar.Visibility = Visibility.Visible;
                    }
                }

                return;
            }

            foreach (var sp in _stackShelfs)
            {
                foreach (UserBook ctrlKitap in sp.Children)
                {
                    if (!ctrlKitap.DocumentInfo.LocalDocument)
                    {
                        continue;
                    }

                    ctrlKitap.brdButonlar.Visibility = Visibility.Hidden;
                }
            }
        }

        /// <summary>
        /// Builds the main screen in a fixed order. Logo settings come before RenderLogoAndName,
        /// which reads LogoWidth and LogoHeight; after them come the skin, logo, resource paths,
        /// local book list, colours and images. Then one local book opens directly, several are
        /// shown on the shelves, and none switches to the web catalogue.
        /// </summary>
        private void Load()
        {
            try
            {
                grdSplash.Visibility = Visibility.Hidden;
                grdAnaSayfa.Visibility = Visibility.Visible;

                _exeDirectory = AppDomain.CurrentDomain.BaseDirectory;
                if (!_exeDirectory.EndsWith("\\"))
                {
                    _exeDirectory += "\\";
                }

                _libraryDirectory = _exeDirectory + "Library\\";
                // CalculateLibraryDocumentSize scales every cover height against this 116-pixel
                // maximum.
                _bookMaxShelfHeight = 116;

                // LoadLogoAndPublisherNameSettings and RenderSkin report their own errors; a false
                // result makes Load request shutdown.
                if (!LoadLogoAndPublisherNameSettings())
                {
                    Application.Current.Shutdown();
                }

                if (!RenderSkin())
                {
                    Application.Current.Shutdown();
                }

                RenderLogoAndName();

                LoadPaths();

                LoadAppSettingsModel();

                // The background flag keeps this thread from holding the process open at shutdown.
                Thread thrLibraryUpdate = new Thread(UpdateLibraryTask) { IsBackground = true };
                thrLibraryUpdate.Start();


                Library.LoadLocalBookList();

                // With exactly one book the shelves are skipped and that book opens in MainWindow;
                // Books is not empty here, so FirstOrDefault returns it.
                if (Library.Books.Any())
                {
                    if (Library.Books.Count > 1)
                    {
                        ShowLocalLibrary();
                    }
                    else
                    {
                        OpenMainWindow(Library.Books?.FirstOrDefault());
                    }
                }
                else
                {
                    // The window is shown and pending UI work processed before the web request, so
                    // the loading screen in DisplayAllBooks appears over a drawn window. If the
                    // catalogue cannot be shown, only the local tab is highlighted.
                    Show();
                    CommonService.DoEvents();
                    var allBooksOnDisplay = DisplayAllBooks();

                    if (!allBooksOnDisplay)
                    {
                        ShowLocalLibrary(true);
                    }
                }

                ShowLibraryVersion();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A212");
            }
        }

        /// <summary>
        /// Sets each book's on-shelf height and width in pixels. Heights are capped at 297 mm and
        /// scaled by the square root of their ratio to the tallest capped height, so smaller books
        /// shrink less than in proportion. Width keeps the paper's aspect ratio.
        /// </summary>
        private void CalculateLibraryDocumentSize(List<DocumentClass> bookList)
        {
            try
            {
                if (bookList == null || !bookList.Any())
                {
                    return;
                }

                double maxPaperHeight = Math.Min(297, bookList.Max(x => x.BaseDocument.PaperHeightMm));

                foreach (var d in bookList)
                {
                    // With a tallest book of 297 mm, a 210 mm book gets 116 * sqrt(210 / 297) ≈
                    // 116 * 0.841 ≈ 97.5 px. A 210 x 297 mm book at full height is 116 px tall and
                    // 116 * 210 / 297 ≈ 82 px wide.
                    d.DocumentShelfHeight = _bookMaxShelfHeight * Math.Pow((Math.Min(297, d.BaseDocument.PaperHeightMm)) / maxPaperHeight, 0.5);
                    d.DocumnetShelfWidth = d.DocumentShelfHeight * d.BaseDocument.PaperWidthMm / d.BaseDocument.PaperHeightMm;
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A214");
            }
        }

        /// <summary>
        /// Redraws all three shelves with the books whose PageIndex equals pageIndex, so
        /// CalculateLibraryBookPosition must run on the same list first. A null or empty list just
        /// clears the shelves. Each UserBook carries its DocumentClass and is wired to the open,
        /// delete and download-completed handlers.
        /// </summary>
        public void FillShelves(List<DocumentClass> bookList, int pageIndex)
        {
            try
            {
                if (bookList == null || !bookList.Any())
                {
                    for (int shelf = 0; shelf < 3; shelf++)
                    {
                        _stackShelfs[shelf].Children.Clear();
                    }

                    return;
                }

                // Passed to every new UserBook; true only in the web view.
                bool showDeleleIcon = _activeWindow == WindowType.Web;
                txtSayfaNow.Text = (pageIndex + 1).ToString();

                for (var shelf = 0; shelf < 3; shelf++)
                {
                    _stackShelfs[shelf].Children.Clear();
                    var ind = shelf;
                    var kitaplar = bookList.Where(x => x.PageIndex == pageIndex && x.ShelfIndex == ind);
                    var ms = 30d;
                    var documentClasses = kitaplar as DocumentClass[] ?? kitaplar.ToArray();

                    // Up to three books use a fixed 30 px left margin. From four books on, the
                    // free width of the 720 px panel is split evenly among the n + 1 gaps: five
                    // books of 82 px give (720 - 410) / 6 ≈ 51.7 px.
                    if (documentClasses.Length >= 4)
                    {
                        ms = (720 - documentClasses.Sum(x => x.DocumnetShelfWidth)) / (documentClasses.Length + 1);
                    }

                    foreach (var kitap in documentClasses)
                    {
                        // The delete view's Tag holds the document so viewSil_MouseDown can tell
                        // which book to remove.
                        var ctrlKitap = new UserBook(kitap, showDeleleIcon, _librarySetting.PasswordProtected)
                        {
                            viewSil = { Tag = kitap }
                        };

                        ctrlKitap.viewSil.MouseDown += viewSil_MouseDown;
                        // The tooltip shows the class name followed by ". SINIF", with the book
                        // name on a second line.
                        ctrlKitap.ToolTip = kitap.BaseDocument.BookContent.ClassName + ". SINIF\n" + kitap.BaseDocument.BookContent.BookName;
                        ctrlKitap.Margin = new Thickness(ms, 0, 0, 3);
                        // Bottom alignment lines up covers of different heights on the shelf
                        // board.
                        ctrlKitap.VerticalAlignment = VerticalAlignment.Bottom;
                        ctrlKitap.MouseDown += usrKitap_MouseDown;
                        ctrlKitap.DownloadCompleted += usrKitap_indirmeTamamladi;

                        _stackShelfs[shelf].Children.Add(ctrlKitap);
                    }
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A215");
            }
        }

        /// <summary>
        /// Asks for confirmation, then removes the book. In the local view the book is dropped from
        /// the list, deleted through Library, and the shelves redrawn with delete icons still
        /// shown. In the web view the book stays on the shelf: its control is dimmed, its delete
        /// view hidden, and both lists mark it as not local before Library.DeleteBook runs.
        /// </summary>
        private void viewSil_MouseDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                // Marked handled first so the click does not bubble up to the enclosing UserBook
                // and open the book being deleted.
                e.Handled = true;

                if (CommonService.ShowMessage("Bu doküman kitaplığınızdan kaldırılacak. Devam etmek istiyor musunuz?", "Onay",
                        MessageBoxButton.OKCancel, MessageBoxImage.Warning) != MessageBoxResult.OK)
                {
                    return;
                }

                DocumentClass silinecekKitapInfo = ((Border)sender).Tag as DocumentClass;

                #region Eğer yerel kitaplar listsinde ise burada kaldırılacak, dosyalar ve kitaplık bilgisi sayfadan silinecek, ve kitaplık dosyası tekrar kayıt edilecek. Geri Kalan işlemler Mainde olacak.

                if (_activeWindow == WindowType.Local)
                {
                    _bookList.Remove(silinecekKitapInfo);

                    Library.DeleteBook(silinecekKitapInfo);

                    ShowLocalLibrary();

                    SetDeleteIcon(true);
                    return;
                }
                #endregion

                // Controls are matched by BookGuid; the break stops after the first match so
                // DeleteBook runs once.
                foreach (var sp in _stackShelfs)
                {
                    foreach (UserBook ctrlKitap in sp.Children)
                    {
                        if (silinecekKitapInfo != null && ctrlKitap.DocumentInfo.BaseDocument.BookContent.BookGuid != silinecekKitapInfo.BaseDocument.BookContent.BookGuid)
                        {
                            continue;
                        }

                        ctrlKitap.DocumentInfo.LocalDocument = false;
                        ctrlKitap.viewSil.Visibility = Visibility.Hidden;
                        ctrlKitap.Opacity = 0.5;

                        var result = _bookList.FirstOrDefault(x => x.BaseDocument.BookContent.BookGuid == silinecekKitapInfo.BaseDocument.BookContent.BookGuid);
                        if (result != null)
                        {
                            result.LocalDocument = false;
                        }

                        var webResult = _webBookList.FirstOrDefault(x => x.BaseDocument.BookContent.BookGuid == silinecekKitapInfo.BaseDocument.BookContent.BookGuid);
                        if (webResult != null)
                        {
                            webResult.LocalDocument = false;
                        }

                        Library.DeleteBook(silinecekKitapInfo);
                        break;
                    }
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E512");
            }
        }

        /// <summary>
        /// Raised by a UserBook when its download finishes. It reads the document held in
        /// CommonService.DownloadedDocument, then resets that shared value to null; errors are
        /// shown with code E920.
        /// </summary>
        private static void usrKitap_indirmeTamamladi()
        {
            try
            {
                var downloadedDocument = CommonService.DownloadedDocument;

                var book = new Document
                {
                    BookContent = downloadedDocument.BaseDocument.BookContent,
                };

                CommonService.DownloadedDocument = null;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E920");
            }
        }

        /// <summary>
        /// Runs as a thread-pool task that is not awaited, so start-up does not wait for it. Each
        /// file is deleted on its own and a failure, such as a file still in use, is ignored so the
        /// rest are still tried.
        /// </summary>
        private static void ClearOldDownloadedFiles()
        {
            Task.Factory.StartNew(() =>
            {
                try
                {
                    var tempFiles = Directory.GetFiles(Path.GetTempPath(), "_z_*");//Temp içersindeki indirilmiş dosyalar.

                    if (!tempFiles.Any())
                    {
                        return;
                    }

                    foreach (var tempFile in tempFiles)
                    {
                        try
                        {
                            File.Delete(tempFile);
                        }
                        catch (Exception ex)
                        {
                        }
                    }
                }
                catch (Exception ex)
                {
                }
            });
        }

        /// <summary>
        /// In edit mode the click is refused with a message. Otherwise the book's document goes to
        /// OpenMainWindow, and if that throws, the clicked control is collapsed from the shelf and
        /// the error shown.
        /// </summary>
        private void usrKitap_MouseDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (IsEditMode)
                {
                    e.Handled = true;

                    throw new Exception("Önce düzenleme modundan çıkınız.");
                }
                var bookInfo = ((UserBook)sender).DocumentInfo;

                OpenMainWindow(bookInfo);
            }
            catch (Exception ex)
            {
                if (!IsEditMode)
                {
                    ((UserBook)sender).Visibility = Visibility.Collapsed;
                }
                CommonService.ShowMessage(ex.Message);
            }
        }

        /// <summary>
        /// For every book, sets the folder to its BookGuid and the question-icon coefficient: a 297
        /// mm page gives 1400 / (3.779 * 297) ≈ 1.25. A book not stored locally stops there. A
        /// local book sets the shared book paths under Library.ExeDirectory and replaces this
        /// window with MainWindow.
        /// </summary>
        private void OpenMainWindow(DocumentClass document)
        {
            document.BaseDocument.Folder = document.BaseDocument.BookContent.BookGuid;

            CommonService.QuestionIconPlacementQoefficient = 1400 / (3.779 * document.BaseDocument.PaperHeightMm);

            if (!document.LocalDocument)
            {
                return;
            }

            var bookFolderPath = document.BaseDocument.Folder + "\\";

            CommonService.Paths.BookBaseFolderName = bookFolderPath;
            CommonService.Paths.BaseBookDirectory = Library.ExeDirectory + bookFolderPath;

            // MainWindow is constructed before Close. A WPF window joins Application.Windows when
            // created, so under the OnLastWindowClose shutdown mode, closing this window does not
            // end the application.
            MainWindow mainWindow = new MainWindow();

            Close();
            mainWindow.Show();
        }

        /// <summary>
        /// Packs books left to right in list order, three shelves to a page. Each book takes its
        /// width plus a 30 px gap, and a book moves to the next shelf when the total would reach
        /// the 690 px limit; after the third shelf a new page begins. Each book's ShelfIndex and
        /// PageIndex are overwritten, and the page count is the highest PageIndex plus one.
        /// </summary>
        private void CalculateLibraryBookPosition(List<DocumentClass> bookList)
        {
            if (bookList == null || !bookList.Any())
            {
                return;
            }

            var pageIndex = 0;
            var shelfIndex = 0;
            var shelfWidth = 690;
            double shelfWidthMean = 0;//Raf üzerinde doluluk oranı

            foreach (var kitap in bookList)
            {
                kitap.ShelfIndex = -1;
                kitap.PageIndex = -1;

                // With 82 px books each one adds 112 px. Six fill 672 px and a seventh would reach
                // 784, so it starts the next shelf: 6 books per shelf and 18 per page.
                if (shelfWidthMean + 30 + kitap.DocumnetShelfWidth < shelfWidth)
                {
                    shelfWidthMean += kitap.DocumnetShelfWidth + 30;
                    kitap.ShelfIndex = shelfIndex;
                    kitap.PageIndex = pageIndex;
                }
                else
                {
                    var style = 0;

                    shelfIndex += 1;

                    if (shelfIndex == 3)
                    {
                        shelfIndex = 0;
                        pageIndex += 1;
                    }

                    shelfWidthMean = style + (kitap.DocumnetShelfWidth + 30);
                    kitap.ShelfIndex = shelfIndex;
                    kitap.PageIndex = pageIndex;
                }
            }

            // Updates the total shown next to the page number; btnNextPage_Click uses it as the
            // upper bound.
            _totalPageCount = bookList.Select(x => x.PageIndex).Max() + 1;
            txtToplamSayfa.Text = _totalPageCount.ToString();
        }

        /// <summary>
        /// Rebuilds the filter drop-downs for the current view. The publisher and field lists
        /// appear only when the settings enable them, and the branch and class lists are built from
        /// the distinct values in _bookList.
        /// </summary>
        private void FillFilters()
        {
            #region Yayınevi filtresi Doldurma
            if (_librarySetting.IsSupervisor)
            {
                FillPublisherList();
            }
            else
            {
                expYayinevi.Visibility = Visibility.Collapsed;
            }

            #endregion

            #region Alan filtresi Doldurma
            if (_librarySetting.FieldSelectionIsActive)
            {
                AlanListesiDoldur();
            }
            else
            {
                expAlan.Visibility = Visibility.Collapsed;
            }

            #endregion

            #region Branş filtresi Doldurma
            BransFiltresiDoldur(_bookList);
            #endregion

            #region Sınıf filtresi Doldurma
            SinifFiltresiDoldur(_bookList);
            #endregion
        }

        /// <summary>
        /// Adds two entries whose text is a new GUID as 32 uppercase hexadecimal digits. Choosing
        /// one only sets the expander header and does not filter books.
        /// </summary>
        private void FillPublisherList()
        {
            try
            {
                for (int i = 0; i < 2; i++)
                {
                    var tbYayinevi = new TextBlock();
                    tbYayinevi.MouseEnter += tbYayinevi_MouseEnter;
                    tbYayinevi.MouseLeave += tbYayinevi_MouseLeave;
                    tbYayinevi.MouseUp += tbYayinevi_MouseUp;
                    tbYayinevi.Text = Guid.NewGuid().ToString("N").ToUpper();
                    tbYayinevi.Foreground = new SolidColorBrush(Colors.Black);
                    tbYayinevi.Margin = new Thickness(5, 2, 5, 2);

                    stackYayinevi.Children.Add(tbYayinevi);
                }

            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message);
            }
        }

        /// <summary>
        /// Text longer than nine characters is cut to nine plus "...", so a 32-character entry
        /// shows its first nine characters and an ellipsis.
        /// </summary>
        private void tbYayinevi_MouseUp(object sender, MouseButtonEventArgs e)
        {
            const int maxKarakter = 9;
            string text = ((TextBlock)sender).Text;

            if (text.Length > maxKarakter)
            {
                text = text.Substring(0, maxKarakter) + "...";
            }

            expYayinevi.Header = text;
            expYayinevi.IsExpanded = false;
        }

        /// <summary>
        /// Shared hover handlers for all filter entries: blue while the pointer is over an entry,
        /// black again when it leaves.
        /// </summary>
        private void tbYayinevi_MouseLeave(object sender, MouseEventArgs e)
        {
            ((TextBlock)sender).Foreground = new SolidColorBrush(Colors.Black);
        }

        private void tbYayinevi_MouseEnter(object sender, MouseEventArgs e)
        {
            ((TextBlock)sender).Foreground = new SolidColorBrush(Colors.Blue);
        }

        /// <summary>
        /// Children are cleared first, so the list is rebuilt on each call. It starts with
        /// "-Tümü-", followed by the distinct class names in default string sort order.
        /// </summary>
        private void SinifFiltresiDoldur(List<DocumentClass> kitaplar)
        {
            try
            {
                stackSinif.Children.Clear();
                var banslar = kitaplar.Select(x => x.BaseDocument.BookContent.ClassName).Distinct().ToList();
                var brs = new List<string> { "-Tümü-" };
                brs.AddRange(banslar.OrderBy(x => x).ToList());

                foreach (var br in brs)
                {
                    var tbBrans = new TextBlock
                    {
                        Tag = br
                    };
                    tbBrans.MouseEnter += tbYayinevi_MouseEnter;
                    tbBrans.MouseLeave += tbYayinevi_MouseLeave;
                    tbBrans.MouseUp += tbSinif_MouseUp;
                    tbBrans.Text = br;
                    tbBrans.Foreground = new SolidColorBrush(Colors.Black);
                    tbBrans.Margin = new Thickness(5, 2, 5, 2);
                    stackSinif.Children.Add(tbBrans);
                }

            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message);
            }
        }

        /// <summary>
        /// Refused in edit mode. The chosen text becomes the header and the class filter, with
        /// "-Tümü-" clearing the filter, and the visible list is rebuilt from page one.
        /// </summary>
        private void tbSinif_MouseUp(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (_isEditMode)
                {
                    throw new Exception("Önce düzenleme modundan çıkınız.");
                }

                var sinif = ((TextBlock)sender).Text;
                expSinif.Header = sinif;
                expSinif.IsExpanded = false;

                _selectedClass = sinif;

                if (_selectedClass == "-Tümü-")
                {
                    _selectedClass = "";
                }

                GosterilecekKitapListesiniYenile();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A294");
                expSinif.IsExpanded = false;
            }
        }

        /// <summary>
        /// Adds sixteen entries, each the first 16 hexadecimal characters of a new GUID.
        /// tbAlan_MouseUp only shows the choice in the header.
        /// </summary>
        private void AlanListesiDoldur()
        {
            try
            {
                for (int i = 0; i < 16; i++)
                {
                    var tbYayinevi = new TextBlock();
                    tbYayinevi.MouseEnter += tbYayinevi_MouseEnter;
                    tbYayinevi.MouseLeave += tbYayinevi_MouseLeave;
                    tbYayinevi.MouseUp += tbAlan_MouseUp;
                    tbYayinevi.Text = Guid.NewGuid().ToString("N").ToUpper().Substring(0, 16);
                    tbYayinevi.Foreground = new SolidColorBrush(Colors.Black);
                    tbYayinevi.Margin = new Thickness(5, 2, 5, 2);
                    stackAlan.Children.Add(tbYayinevi);
                }

            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message);
            }
        }

        private void tbAlan_MouseUp(object sender, MouseButtonEventArgs e)
        {
            int maxKarakter = 9;
            string metin = ((TextBlock)sender).Text;

            if (metin.Length > maxKarakter)
            {
                metin = metin.Substring(0, maxKarakter) + "...";
            }

            expAlan.Header = metin;
            expAlan.IsExpanded = false;
        }

        /// <summary>
        /// Built like the class list but from branch names. The full name is also kept in Tag
        /// because the header text may be shortened.
        /// </summary>
        private void BransFiltresiDoldur(List<DocumentClass> kitaplar)
        {
            try
            {
                stackBrans.Children.Clear();
                var banslar = kitaplar.Select(x => x.BaseDocument.BookContent.BranchName).Distinct().ToList();
                var brs = new List<string> { "-Tümü-" };
                brs.AddRange(banslar.OrderBy(x => x).ToList());

                foreach (var br in brs)
                {
                    var tbBrans = new TextBlock();
                    tbBrans.MouseEnter += tbYayinevi_MouseEnter;
                    tbBrans.MouseLeave += tbYayinevi_MouseLeave;
                    tbBrans.MouseUp += tbBrans_MouseUp;
                    tbBrans.Text = br;
                    tbBrans.Tag = br;
                    tbBrans.Foreground = new SolidColorBrush(Colors.Black);
                    tbBrans.Margin = new Thickness(5, 2, 5, 2);
                    stackBrans.Children.Add(tbBrans);
                }

            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message);
            }
        }

        /// <summary>
        /// The header is cut to 12 characters plus "...", but the filter takes the full name from
        /// Tag. A 15-character branch shows its first 12 characters and an ellipsis yet still
        /// matches exactly. "-Tümü-" has six characters, so it is never shortened and the
        /// comparison with it holds.
        /// </summary>
        private void tbBrans_MouseUp(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (_isEditMode)
                {
                    throw new Exception("Önce düzenleme modundan çıkınız.");
                }

                int maxKarakter = 12;
                string text = ((TextBlock)sender).Text;

                if (text.Length > maxKarakter)
                {
                    text = text.Substring(0, maxKarakter) + "...";
                }

                expBrans.Header = text;
                expBrans.IsExpanded = false;

                _selectedBranch = text != "-Tümü-" ? ((TextBlock)sender).Tag.ToString() : "";

                GosterilecekKitapListesiniYenile();
            }
            catch (Exception ex)
            {
                expBrans.IsExpanded = false;
                CommonService.ShowMessage(ex.Message, "", "A293");
            }
        }

        /// <summary>
        /// Reapplies the class and branch filters, combined with AND, to the full source of the
        /// active view: the web catalogue or Library.Books. An empty selection matches every value.
        /// Sizes and positions are then recomputed and the view returns to the first page.
        /// </summary>
        private void GosterilecekKitapListesiniYenile()
        {
            _bookList = _activeWindow != WindowType.Local
                ? _webBookList.Where(x => (x.BaseDocument.BookContent.ClassName == _selectedClass || _selectedClass == "") && (x.BaseDocument.BookContent.BranchName == _selectedBranch || _selectedBranch == "")).ToList()
                : Library.Books.Where(x => (x.BaseDocument.BookContent.ClassName == _selectedClass || _selectedClass == "") && (x.BaseDocument.BookContent.BranchName == _selectedBranch || _selectedBranch == "")).ToList();


            CalculateLibraryDocumentSize(_bookList);
            CalculateLibraryBookPosition(_bookList);

            _pageIndexNow = 0;

            FillShelves(_bookList, _pageIndexNow);
        }

        /// <summary>
        /// Load calls this before Library.LoadLocalBookList. It stores the executable folder with a
        /// trailing backslash, which OpenMainWindow puts in front of the book folder, and the raw
        /// Books.library bytes.
        /// </summary>
        private void LoadPaths()
        {
            Library.ExeDirectory = AppDomain.CurrentDomain.BaseDirectory;
            if (!Library.ExeDirectory.EndsWith("\\"))
            {
                Library.ExeDirectory += "\\";
            }

            var rmLibrary = new System.Resources.ResourceManager(CommonService.Resources.LibraryResource, System.Reflection.Assembly.GetExecutingAssembly());

            Library.LibraryDataFile = rmLibrary.GetObject("Books.library") as Byte[];
        }

        /// <summary>
        /// The &amp;&amp; short-circuits, so shelves are not built when the background fails;
        /// either failure makes Load request shutdown.
        /// </summary>
        private bool RenderSkin()
        {
            try
            {
                return RenderBackGround() && RenderShelves();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message);
                return false;
            }
        }

        /// <summary>
        /// The Background.library bytes go through EncDec.ByteEncryptDecrypt before being read as
        /// an image. A missing resource is not an error: the background stays as it is and true is
        /// returned.
        /// </summary>
        private bool RenderBackGround()
        {
            try
            {
                var rm = new System.Resources.ResourceManager(CommonService.Resources.LibraryResource, System.Reflection.Assembly.GetExecutingAssembly());

                var backgroundData = rm.GetObject("Background.library") as Byte[];

                if (backgroundData != null)
                {
                    using (var sr = new MemoryStream(EncDec.ByteEncryptDecrypt(backgroundData)))
                    {
                        // OnLoad decodes the whole image while the stream is open, so the image
                        // stays usable after the using block disposes the stream.
                        imgZemin.Source = BitmapFrame.Create(sr, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    }
                }

                return true;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message);
                return false;
            }
        }

        /// <summary>
        /// Unlike the background, the shelf resource is required. The decoded bytes are reused for
        /// three shelves, each with its own MemoryStream, since reading a frame advances the
        /// stream's position.
        /// </summary>
        private bool RenderShelves()
        {
            try
            {
                var rm = new System.Resources.ResourceManager(CommonService.Resources.LibraryResource, System.Reflection.Assembly.GetExecutingAssembly());

                var shelfData = rm.GetObject("Shelf.library") as Byte[];

                if (shelfData == null)
                {
                    throw new Exception("Shelf.library22 dosyası bulunamadı.");
                }

                var encShelfData = EncDec.ByteEncryptDecrypt(shelfData);
                for (int i = 0; i < 3; i++)
                {

                    using (var sr = new MemoryStream(encShelfData))
                    {
                        var img = new Image
                        {
                            Width = 720,
                            Height = 144,
                            VerticalAlignment = VerticalAlignment.Top,
                            HorizontalAlignment = HorizontalAlignment.Left
                        };

                        // For i = 0, 1 and 2 this gives 162, 324 and 486 px from the top, 18 px
                        // from the left.
                        int marginTop = i * FirstShelfTop + FirstShelfTop;
                        int marginLeft = 18;

                        img.Margin = new Thickness(marginLeft, marginTop, 0, 0);

                        var bit = BitmapFrame.Create(sr, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);

                        img.Source = bit;

                        grdZemin.Children.Add(img);


                        // The panel matches the shelf image in size and position and is added
                        // after it, so books in it are drawn over the shelf picture.
                        var stackShelf = new StackPanel
                        {
                            Width = 720,
                            Height = 144,
                            VerticalAlignment = VerticalAlignment.Top,
                            HorizontalAlignment = HorizontalAlignment.Left,
                            Margin = new Thickness(marginLeft, marginTop, 0, 0),
                            Orientation = Orientation.Horizontal,
                        };

                        grdZemin.Children.Add(stackShelf);
                        _stackShelfs.Add(stackShelf);
                    }
                }

                return true;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message);
                return false;
            }
        }

        /// <summary>
        /// Loads the logo resource through System.Drawing, converts it to a WPF BitmapSource
        /// through an HBITMAP, and centres it horizontally. Without a logo resource nothing is
        /// added.
        /// </summary>
        private void RenderLogoAndName()
        {
            try
            {

                var rm = new System.Resources.ResourceManager(CommonService.Resources.SettingsResource, System.Reflection.Assembly.GetExecutingAssembly());

                var logoData = rm.GetObject("logo") as Byte[];

                if (logoData == null)
                {
                    return;
                }

                System.Drawing.Bitmap logoBitmap;
                using (var ms = new MemoryStream(logoData))
                {
                    logoBitmap = new System.Drawing.Bitmap(ms);
                }

                var bitmapSource = Imaging.CreateBitmapSourceFromHBitmap(logoBitmap.GetHbitmap(), IntPtr.Zero, Int32Rect.Empty, BitmapSizeOptions.FromEmptyOptions());

                // Centres the logo vertically in the 162 px strip above the first shelf; a 100 px
                // logo gets a top margin of 31.
                double marginTop = (FirstShelfTop - _librarySetting.LogoHeight) / 2;

                var img = new Image
                {
                    Width = _librarySetting.LogoWidth,
                    Height = _librarySetting.LogoHeight,
                    VerticalAlignment = VerticalAlignment.Top,
                    HorizontalAlignment = HorizontalAlignment.Center,
                    Margin = new Thickness(0, marginTop, 0, 0),
                };

                img.Source = bitmapSource;

                grdZemin.Children.Add(img);
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message);
            }
        }

        /// <summary>
        /// Reads Publisher.library, decodes it with EncDec.ByteEncryptDecrypt and deserializes the
        /// JSON into a LibrarySetting. Only the four logo placement values are copied into the
        /// existing _librarySetting. Any exception while reading, decoding or parsing is shown and
        /// returns false, which makes Load request shutdown.
        /// </summary>
        private bool LoadLogoAndPublisherNameSettings()
        {
            try
            {
                var rm = new System.Resources.ResourceManager(CommonService.Resources.LibraryResource, System.Reflection.Assembly.GetExecutingAssembly());

                var innerBytes = rm.GetObject("Publisher.library") as Byte[];

                var decryptedBytes = EncDec.ByteEncryptDecrypt(innerBytes);

                LibrarySetting set = JsonConvert.DeserializeObject<LibrarySetting>(Encoding.UTF8.GetString(decryptedBytes));

                _librarySetting.LogoWidth = set.LogoWidth;
                _librarySetting.LogoHeight = set.LogoHeight;
                _librarySetting.LogoTop = set.LogoTop;
                _librarySetting.LogoLeft = set.LogoLeft;
                return true;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message);

                return false;
            }
        }

        /// <summary>
        /// Sets global colours and images on AppSettingsModel from AppColors.library and the image
        /// resources. Every exception is swallowed, so a failure keeps whatever was set before it;
        /// a colour string ColorConverter cannot parse, for example, also stops both images from
        /// being set.
        /// </summary>
        private void LoadAppSettingsModel()
        {
            try
            {
                var rm = new System.Resources.ResourceManager(CommonService.Resources.LibraryResource, System.Reflection.Assembly.GetExecutingAssembly());

                var inner = rm.GetObject("AppColors.library") as Byte[];

                var decrypted = EncDec.ByteEncryptDecrypt(inner);

                AppColorSettings set = JsonConvert.DeserializeObject<AppColorSettings>(Encoding.UTF8.GetString(decrypted));

                if (set == null) return;

                if (!string.IsNullOrEmpty(set.BackgroundColor))
                {
                    // ColorConverter accepts forms such as "#RRGGBB", "#AARRGGBB" or a known
                    // colour name; a brush made from the colour is stored alongside it.
                    AppSettingsModel.PublisherBaseColor = (Color)(ColorConverter.ConvertFromString(set.BackgroundColor));
                    AppSettingsModel.PublisherBaseColorBrush = AppSettingsModel.PublisherBaseColor.ToBrush();
                }

                if (!string.IsNullOrEmpty(set.ToolBoxColor))
                {
                    AppSettingsModel.AppToolBoxColor = (Color)(ColorConverter.ConvertFromString(set.ToolBoxColor));
                }

                var rmImages = new System.Resources.ResourceManager(CommonService.Resources.PublisherImages, System.Reflection.Assembly.GetExecutingAssembly());

                //Arka Planındaki Logolatlı pencere MenuBg image si
                BitmapImage bitmapImage = new BitmapImage(new Uri("pack://application:,,,/AllaNia;component/Images/menu/menubackground3.png"));
                // The built-in menu background stays unless ToolBarImage exists, in which case the
                // resource replaces it. OnLoad lets the stream be disposed after EndInit.
                var innerBitMenuBgImg = rmImages.GetObject("ToolBarImage") as Byte[];

                if (innerBitMenuBgImg != null)
                {
                    using (MemoryStream ms = new MemoryStream(innerBitMenuBgImg))
                    {
                        bitmapImage = new BitmapImage();
                        bitmapImage.BeginInit();
                        bitmapImage.CacheOption = BitmapCacheOption.OnLoad;
                        bitmapImage.StreamSource = ms;
                        bitmapImage.EndInit();
                    }
                }
                AppSettingsModel.MenuBgImage = bitmapImage;

                //Bitmap AntetBandı
                BitmapImage bitmapAntetBand = null;
                // Unlike the menu background there is no default: without TopBandImage the model's
                // top band image becomes null.
                var innerBitAntetBand = rmImages.GetObject("TopBandImage") as Byte[];

                if (innerBitAntetBand != null)
                {
                    using (MemoryStream ms = new MemoryStream(innerBitAntetBand))
                    {
                        bitmapAntetBand = new BitmapImage();
                        bitmapAntetBand.BeginInit();
                        bitmapAntetBand.CacheOption = BitmapCacheOption.OnLoad;
                        bitmapAntetBand.StreamSource = ms;
                        bitmapAntetBand.EndInit();
                    }
                }

                AppSettingsModel.TopBandImage = bitmapAntetBand;
            }
            catch
            {

            }
        }

        /// <summary>
        /// DragMove moves the window while the left button is held, and it is skipped during a
        /// download. DragMove throws when the left button is no longer pressed, and that exception
        /// is swallowed.
        /// </summary>
        private void libraryPage_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (CommonService.DocumentDownloadInProgress)
                {
                    return;
                }

                DragMove();
            }
            catch (Exception exception)
            {
            }
        }

        /// <summary>
        /// Hover colour for the previous-page arrow: its three shapes turn blue and go back to
        /// WhiteSmoke on leave.
        /// </summary>
        private void btnPreviousPage_MouseEnter(object sender, MouseEventArgs e)
        {
            _p1.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
            _p2.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
            _p3.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
        }

        private void btnPreviousPage_MouseLeave(object sender, MouseEventArgs e)
        {
            _p1.Fill = new SolidColorBrush(Colors.WhiteSmoke);
            _p2.Fill = new SolidColorBrush(Colors.WhiteSmoke);
            _p3.Fill = new SolidColorBrush(Colors.WhiteSmoke);
        }

        /// <summary>
        /// Switches to the publisher catalogue. Returns true when the web view is shown, was
        /// already active, or a download is running. Returns false when login or loading fails, and
        /// the mode is then set back to Local. Books built from the service data are marked local
        /// when Library.Books holds the same BookGuid, then go through the same filter, size,
        /// position and drawing steps as local books.
        /// </summary>
        private bool DisplayAllBooks()
        {
            //Button backgraoundu beyaz yapılacak diğeri de opacity in tersi.
            btnTumu.Background = new SolidColorBrush(Color.FromArgb(255 * 40 / 100, 255, 255, 255));
            // "All" is highlighted before the checks below, so callers that get false re-highlight
            // the local button with ShowLocalLibrary(true).
            btnIndirilenler.Background = new SolidColorBrush(Color.FromArgb(255 / 100 * 1, 255, 255, 255));
            LoadingScreen loading = new LoadingScreen();

            try
            {
                //Zaten web açıkken buraya giriş doğru değil. Buna dikkat.
                if (_activeWindow == WindowType.Web || CommonService.DocumentDownloadInProgress) //Zaten indirme işlemi devam ediyorsa 
                    return true;

                // Login is asked for only until a session is stored in CommonService.User.
                if (!CommonService.User.sessionUpdated && !LoginOk())//Login Ok başarısız ise -web abonelerini sorgulama -yerel kitapları listele
                    return false;

                _pageIndexNow = 0;
                expBrans.Header = "Branş";
                expSinif.Header = "Sınıf";

                _selectedClass = "";
                _selectedBranch = "";

                // Set before fetching so FillShelves creates the controls in web mode; the catch
                // resets it.
                _activeWindow = WindowType.Web;

                string tempPath = Path.GetTempPath();
                if (!tempPath.EndsWith("\\"))
                {
                    tempPath += "\\";
                }

                // Each cover is given a path in this folder, named by its BookGuid, through
                // CoverTempFileName.
                var tempFolder = tempPath + "AllaNia\\";

                if (!Directory.Exists(tempFolder))
                {
                    Directory.CreateDirectory(tempFolder);
                }

                loading.Show();

                List<BookContent> books = GetPublihserBooks(SettingService.PublisherGuid);

                if (books == null || !books.Any())
                {
                    throw new Exception("Gösterilecek kitap yok.");
                }

                #region display downloadable books

                _bookList = new List<DocumentClass>();
                _webBookList = new List<DocumentClass>();

                foreach (var webKitap in books)
                {
                    // Dimensions is text such as "21x29.7"; each part is multiplied by 10 and
                    // rounded, so that example gives 210 x 297. A value without an x throws and
                    // ends the whole load through the catch.
                    string[] dimensions = webKitap.Dimensions.Split('x');
                    double width = CommonService.ParseDouble(dimensions[0]);
                    double height = CommonService.ParseDouble(dimensions[1]);

                    // The 110 and 80 shelf sizes are only starting values;
                    // CalculateLibraryDocumentSize below replaces them from the paper size.
                    _webBookList.Add(new DocumentClass
                    {
                        BaseDocument = new Document()
                        {
                            BookContent = webKitap,
                            Folder = "",
                            PaperWidthMm = (int)Math.Round(width * 10),
                            PaperHeightMm = (int)Math.Round(height * 10),
                            Publisher = "",
                        },
                        CoverTempFileName = tempFolder + webKitap.BookGuid,
                        DocumnetShelfWidth = 110,
                        DocumentShelfHeight = 80,
                        LocalDocument = Library.Books.FirstOrDefault(x => x.BaseDocument.BookContent.BookGuid == webKitap.BookGuid) != null,
                    });
                }

                // Both fields now refer to the same list. A later filter assigns a new list to
                // _bookList while _webBookList keeps the whole catalogue.
                _bookList = _webBookList;

                #endregion

                FillFilters();

                CalculateLibraryDocumentSize(_bookList);
                CalculateLibraryBookPosition(_bookList);

                _pageIndexNow = 0;
                FillShelves(_bookList, 0);

                // The new controls are created in web mode, so in edit mode the delete buttons on
                // downloaded books are shown again.
                if (_isEditMode)
                {
                    SetDeleteIcon(true);
                }

            }
            catch (Exception ex)
            {
                // Returning to Local mode makes the tab handlers and FillShelves treat the view as
                // local again.
                loading.Close();
                CommonService.ShowMessage(ex.Message, "", "A210");
                _activeWindow = WindowType.Local;
                return false;
            }
            finally
            {
                loading.Close();
            }

            return true;
        }

        /// <summary>
        /// On failure only the local tab button is re-highlighted; the shelves keep what they
        /// showed.
        /// </summary>
        private void btnAll_Click(object sender, RoutedEventArgs e)
        {
            var allPageDownLoaded = DisplayAllBooks();

            if (allPageDownLoaded)
            {
                return;
            }

            ShowLocalLibrary(true);
        }

        private void btnClose_MouseLeave(object sender, MouseEventArgs e)
        {
            p5.Fill = new SolidColorBrush(Color.FromArgb(255 * 40 / 100, 255, 255, 255));
        }

        /// <summary>
        /// Stops at page 0; otherwise it moves back one page and redraws from the current list.
        /// </summary>
        private void btnPreviousPage_Click(object sender, RoutedEventArgs e)
        {
            if (_pageIndexNow <= 0)
            {
                return;
            }

            _pageIndexNow--;
            FillShelves(_bookList, _pageIndexNow);
        }

        private void btnNextPage_MouseLeave(object sender, MouseEventArgs e)
        {
            _p4.Fill = new SolidColorBrush(Colors.WhiteSmoke);
            _p5.Fill = new SolidColorBrush(Colors.WhiteSmoke);
            _p6.Fill = new SolidColorBrush(Colors.WhiteSmoke);
        }

        /// <summary>
        /// With three pages, _totalPageCount - 1 is 2, so the index can only go from 0 to 1 and
        /// from 1 to 2.
        /// </summary>
        private void btnNextPage_Click(object sender, RoutedEventArgs e)
        {
            if (_pageIndexNow >= _totalPageCount - 1)
            {
                return;
            }

            _pageIndexNow++;
            FillShelves(_bookList, _pageIndexNow);
        }

        private void btnNextPage_MouseEnter(object sender, MouseEventArgs e)
        {
            _p4.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
            _p5.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
            _p6.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
        }

        /// <summary>
        /// Highlights the local tab even when nothing else changes. If already local or a download
        /// is running it returns. Otherwise filters and page are reset and the local books drawn,
        /// with delete buttons restored in edit mode.
        /// </summary>
        private void btnDownloaded_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                btnIndirilenler.Background = new SolidColorBrush(Color.FromArgb(255 * 40 / 100, 255, 255, 255));
                btnTumu.Background = new SolidColorBrush(Color.FromArgb(255 / 100 * 1, 255, 255, 255));


                if (_activeWindow == WindowType.Local || CommonService.DocumentDownloadInProgress)
                    return;

                _pageIndexNow = 0;
                _selectedBranch = "";
                _selectedClass = "";
                expBrans.Header = "Branş";
                expSinif.Header = "Sınıf";
                _activeWindow = WindowType.Local;
                ShowLocalLibrary();

                if (_isEditMode)
                {
                    SetDeleteIcon(true);
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A209");
            }
        }

        private void btnClose_MouseEnter(object sender, MouseEventArgs e)
        {
            p5.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
        }

        /// <summary>
        /// Ends the whole application rather than closing only this window.
        /// </summary>
        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            Application.Current.Shutdown();
        }

        /// <summary>
        /// Fetches the publisher's book list over HTTP, escaping the guid for the query and sending
        /// null as empty. The JSON reply is read as a Jauab. Its A value is decrypted with a key
        /// from CryptLibService.GetHashSha256 over SettingService.CommKey and 31, together with its
        /// AEhTul value, and the text is deserialized into BookContent objects. Any error is shown
        /// as a warning and null returned, which DisplayAllBooks turns into its no-books error.
        /// </summary>
        private static List<BookContent> GetPublihserBooks(string publisherGuid)
        {
            try
            {
                Jauab deng = new Jauab();

                // The WebClient is disposed when the using block ends, after the synchronous
                // DownloadString has finished.
                using (WebClient wc = new WebClient())
                {
                    string result = wc.DownloadString((SettingService.PublisherWebUrl + "Service/YayinEvi?guid=" + Uri.EscapeDataString(publisherGuid ?? "")));

                    var response = (Jauab)JsonConvert.DeserializeObject(result, typeof(Jauab));

                    var decService = new CryptLibService();

                    string decParament = CryptLibService.GetHashSha256(SettingService.CommKey, 31);

                    deng.A = decService.Decrypt(response.A, decParament, response.AEhTul);

                    return (List<BookContent>)JsonConvert.DeserializeObject(deng.A, typeof(List<BookContent>));
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "", MessageBoxButton.OK, MessageBoxImage.Warning);
                return null;
            }
        }

        /// <summary>
        /// Hover colour for the log-out button: blue on enter, gray on leave.
        /// </summary>
        private void btnLogOut_MouseEnter(object sender, MouseEventArgs e)
        {
            pLog.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
        }

        private void btnLogOut_MouseLeave(object sender, MouseEventArgs e)
        {
            pLog.Fill = new SolidColorBrush(Colors.Gray);
        }

        /// <summary>
        /// Returns true at once when the library is not password protected. Otherwise it needs a
        /// connection, tries the credentials saved in user.inf, and falls back to LoginForm. Only a
        /// dialog login sets CommonService.User.sessionUpdated, so a login from the file is checked
        /// again on every call.
        /// </summary>
        private bool LoginOk()
        {
            try
            {
                if (!_librarySetting.PasswordProtected)
                {
                    return true;
                }
                //Eğer Login Username,kitaplık dosyasına kaydedilmişse
                if (!CommonService.IsOnline())
                {
                    throw new Exception("İnternet bağlantınız yok.");
                }

                string origin = AppDomain.CurrentDomain.BaseDirectory;
                if (!origin.EndsWith("\\"))
                {
                    origin += "\\";
                }

                var file = origin + "user.inf";

                // The file has three lines, each passed through EncDec.TextEncryptDecrypt: mail,
                // password and drive serial. It is accepted when VerifyUser returns an empty
                // string and the serial equals the executable drive's. Any read error, such as
                // fewer than three lines, falls through to the dialog.
                if (File.Exists(file))
                {
                    try
                    {
                        var user = File.ReadAllLines(file, Encoding.Default);

                        var mail = EncDec.TextEncryptDecrypt(user[0]);
                        var password = EncDec.TextEncryptDecrypt(user[1]);
                        var driver = EncDec.TextEncryptDecrypt(user[2]);

                        if (CommonService.VerifyUser(mail, password) == "" && driver == AllaNia.Core.Services.CommonService.GetExeDriveSerialNumber())
                        {
                            return true;
                        }
                    }
                    catch
                    {

                    }
                }


                var login = new LoginForm(_librarySetting.PasswordProtected);
                var result = login.ShowDialog();

                // ShowDialog returns a nullable bool; both false and null count as a failed login.
                if (!result.GetValueOrDefault() || !result.HasValue) return false;

                CommonService.User.mail = login.UserLoginInfo.Mail;
                CommonService.User.password = login.UserLoginInfo.Password;
                CommonService.User.sessionUpdated = true;
                CommonService.User.deviceDescription = "";

                // Writes the file the check above reads on the next call, tied to this drive's
                // serial.
                UpdateLocalFile(file, CommonService.User.mail, CommonService.User.password);//Kullanıcıyı dosyaya kaydet güncelle

                return true;


            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A219");
                return false;
            }
        }

        /// <summary>
        /// Writes three lines in the order LoginOk reads them, each through
        /// EncDec.TextEncryptDecrypt, with the same Encoding.Default used for reading. A write
        /// failure is shown with code A221 and the login still counts.
        /// </summary>
        private static void UpdateLocalFile(string file, string mail, string password)
        {
            try
            {
                File.WriteAllLines(file, new List<string>
                {
                    EncDec.TextEncryptDecrypt(mail),
                    EncDec.TextEncryptDecrypt(password),
                    EncDec.TextEncryptDecrypt(CommonService.GetExeDriveSerialNumber()),

                }.ToArray(), Encoding.Default);
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A221");
            }
        }

        /// <summary>
        /// Toggles edit mode; the property setter updates the button and the delete icons.
        /// </summary>
        private void btnEdit_Click(object sender, RoutedEventArgs e)
        {
            IsEditMode = !IsEditMode;
        }

        /// <summary>
        /// Runs on the background thread that Load starts.
        /// </summary>
        private void UpdateLibraryTask()
        {
        }

        private void btnLogOut_Click(object sender, RoutedEventArgs e)
        {
        }
    }
}
