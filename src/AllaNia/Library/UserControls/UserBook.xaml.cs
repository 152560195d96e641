/*
 * Shows one book on a library shelf and lets the user download it. On load it checks whether the
 * book is already in Core.Models.Library, greys out books that are not, and loads a cover either
 * from the extracted library folder on a worker thread or from a cached or freshly downloaded temp
 * file. A click on a remote book, or on the re-download control, asks through AskContent which
 * content to fetch. DokumanIndir then builds a query URL, probes it with CheckHttpsUrl and has
 * WebClient write a zip into a temp file. The completion handler extracts that zip into a folder
 * named after the book GUID, registers the book in the library and raises DownloadCompleted, while
 * CommonService.DocumentDownloadInProgress, shared by every instance, makes a click-started
 * download wait for the running one.
 */
using Newtonsoft.Json;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using AllaNia.Login;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Resources;
using System.Threading;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Media.Effects;
using System.Windows.Media.Imaging;
using System.Windows.Threading;

namespace AllaNia.Library.UserControls
{
    public partial class UserBook
    {
        /// <summary>
        /// Raised at the end of a download that produced a non-empty file that extracted without
        /// error, after the book is registered in the library and marked local.
        /// </summary>
        public event DownloadCompletedEventHandler DownloadCompleted;

        bool _showDownloadedIcon;
        /// <summary>
        /// Decides whether the download URL carries the user's session ID as its token; fixed at
        /// construction.
        /// </summary>
        readonly bool _passwordRequired;
        /// <summary>
        /// Starts as the document passed in, but usrKitap_Loaded swaps it for the library's own
        /// instance when that book already exists there.
        /// </summary>
        public DocumentClass DocumentInfo;

        /// <summary>
        /// Content choices from the AskContent dialog; both click paths assign it before calling
        /// DokumanIndir, which reads its three flags.
        /// </summary>
        private DownloadContent _downloadContent;
        private WebClient _webClient;
        /// <summary>
        /// Full path of the temp zip for the current download; rebuilt by every DokumanIndir call
        /// and deleted in the completion handler's finally block.
        /// </summary>
        private string _temporaryDownloadDocument;

        public UserBook(DocumentClass dokuman, bool indirildiIsaretiGoster, bool parolaGerekli)
        {
            InitializeComponent();
            _passwordRequired = parolaGerekli;
            _showDownloadedIcon = indirildiIsaretiGoster;
            Width = dokuman.DocumnetShelfWidth;
            Height = dokuman.DocumentShelfHeight;
            DocumentInfo = dokuman;
            Loaded += usrKitap_Loaded;
            MouseEnter += usrKitap_MouseEnter;
            MouseLeave += usrKitap_MouseLeave;
            MouseDown += usrKitap_MouseDown;
        }

        /// <summary>
        /// Starts a download only for books that are not yet local; local books return without
        /// marking the event handled, so it keeps bubbling.
        /// </summary>
        private void usrKitap_MouseDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (DocumentInfo.LocalDocument)
                    return;

                // The in-progress flag lives on CommonService, so a download started from any
                // shelf item blocks new clicks here; the exception is turned into a message box by
                // the catch below.
                if (CommonService.DocumentDownloadInProgress)
                    throw new Exception("Şu an indirilmekte olan dokümanın tamamlanmasını bekleyiniz");

                e.Handled = true;
                // The dialog gets the description text and the local flag; cancelling or closing
                // it returns without touching any download state.
                var form = new AskContent(GetDokumanAciklama(), DocumentInfo.LocalDocument);
                if (form.ShowDialog() != true)
                    return;

                _downloadContent = form.DownloadContent;
                DokumanIndir();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A226");
            }
        }

        private string GetDokumanAciklama()
        {
            // Produces two lines, for example "Branch\nClass - Book", used as the dialog
            // description.
            return DocumentInfo.BaseDocument.BookContent.BranchName + "\n"
                + DocumentInfo.BaseDocument.BookContent.ClassName + " - " + DocumentInfo.BaseDocument.BookContent.BookName;
        }

        private void DokumanIndir()
        {
            try
            {
                var t = new ApplicationType();
                // Publishes the book being downloaded to CommonService so other code can read it
                // while the transfer runs.
                CommonService.DownloadedDocument = DocumentInfo;

                t.AppDeviceNo = 4;
                t.DeviceDescription = CommonService.User.deviceDescription;
                t.DeviceId = CommonService.User.deviceSerial;
                t.Mail = "";
                t.GWebSiteGuid = "";
                t.BookGuid = DocumentInfo.BaseDocument.BookContent.BookGuid;
                t.UserId = CommonService.User.userSessionID;
                t.Password = "";
                t.VersionName = "AllaNia 1.0";
                t.Version = 1;
                t.PublisherGuid = SettingService.PublisherGuid;

                var json = JsonConvert.SerializeObject(t);
                var p = new Jauab();
                var auab = CommonService.GetEncrypt(json, SettingService.CommKey);

                var A = auab.A;
                var AEhTul = auab.AEhTul;

                grdDownlingGosterge.Visibility = Visibility.Visible;

                var kulSifre = "";
                // The token stays empty unless this shelf item was created with the password
                // requirement, in which case the current session ID is sent.
                if (_passwordRequired)
                    kulSifre = CommonService.User.userSessionID;

                // The three content flags are chained into one query suffix; for example, base
                // document yes, videos no and lecture videos yes give
                // "&kitapIcerikmi=1&videoCozummu=0&konunlatimVideoCozummu=1".
                var kitapIcerigiIndir = !_downloadContent.DownloadBaseDocument ? "&kitapIcerikmi=0" : "&kitapIcerikmi=1";
                var videoIcerigiIndir = !_downloadContent.DownloadVideos ? kitapIcerigiIndir + "&videoCozummu=0" : kitapIcerigiIndir + "&videoCozummu=1";
                var konunlatimVideoIcerigiIndir = !_downloadContent.DownloadLectureVideos
                    ? videoIcerigiIndir + "&konunlatimVideoCozummu=0"
                    : videoIcerigiIndir + "&konunlatimVideoCozummu=1";

                var downUrl = CheckHttpsUrl(SettingService.DownloadWebUrl + "Service/KitapIndir"
                    + "?token=" + kulSifre + "&kid=" + DocumentInfo.BaseDocument.BookContent.BookGuid
                    + konunlatimVideoIcerigiIndir);

                // The temp name is the system temp folder plus "_z_" and a 32-hex-digit GUID in
                // "N" format, so parallel or repeated downloads never share a file.
                _temporaryDownloadDocument = Path.GetTempPath();
                if (!_temporaryDownloadDocument.EndsWith("\\"))
                    _temporaryDownloadDocument += "\\";
                _temporaryDownloadDocument = _temporaryDownloadDocument + "_z_" + Guid.NewGuid().ToString("N");

                AnimasyonBaslat();

                _webClient = new WebClient();
                // The flag is raised before the async call and cleared as the first step of
                // webClient_DownloadFileCompleted.
                CommonService.DocumentDownloadInProgress = true;
                _webClient.DownloadProgressChanged += webClient_DownloadProgressChanged;
                _webClient.DownloadFileCompleted += webClient_DownloadFileCompleted;
                // WebClient raises its progress and completion events through the captured
                // synchronization context, so both handlers run on the UI thread and may touch
                // controls directly.
                _webClient.DownloadFileAsync(new Uri(downUrl), _temporaryDownloadDocument);

                // An empty delegate invoked synchronously at Background priority makes the
                // dispatcher finish pending higher-priority work first, so the progress overlay
                // and animation are drawn before the method returns.
                Application.Current.Dispatcher.Invoke(
                    DispatcherPriority.Background, new Action(delegate { }));
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A225");
            }
        }

        /// <summary>
        /// Issues a blocking HEAD request to see whether the URL answers; a request type other than
        /// HttpWebRequest returns the URL unchanged.
        /// </summary>
        private string CheckHttpsUrl(string httpsUrl)
        {
            try
            {
                var request = WebRequest.Create(httpsUrl) as HttpWebRequest;
                if (request == null)
                    return httpsUrl;

                request.Method = "HEAD";
                // GetResponse throws for connection, certificate or error-status failures, and
                // each of these falls to the catch; a successful response is closed only to
                // release the connection.
                var response = request.GetResponse() as HttpWebResponse;
                if (response != null)
                    response.Close();

                return httpsUrl;
            }
            catch
            {
                return httpsUrl.Replace("https:", "http:");
            }
        }

        /// <summary>
        /// Judges success only by the temp file existing and having a non-zero length, then writes
        /// an info file, extracts the zip and registers the book.
        /// </summary>
        private void webClient_DownloadFileCompleted(object sender, AsyncCompletedEventArgs e)
        {
            try
            {
                CommonService.DocumentDownloadInProgress = false;

                // Stops the spinner started by AnimasyonBaslat; nulling it lets the next download
                // fetch the storyboard again.
                if (_rotateAnimation != null)
                {
                    _rotateAnimation.Stop();
                    _rotateAnimation = null;
                }

                if (!File.Exists(_temporaryDownloadDocument))
                    throw new Exception("Geçici indirme dosyası bulunamadı!\n" + _temporaryDownloadDocument);
                if (new FileInfo(_temporaryDownloadDocument).Length == 0)
                    throw new Exception("İndirilen dosya boş!");

                var orig = AppDomain.CurrentDomain.BaseDirectory;
                if (!orig.EndsWith("\\"))
                    orig += "\\";

                // The target folder is the application base directory plus the book GUID, created
                // when missing and reused on re-download.
                var folder = orig + DocumentInfo.BaseDocument.BookContent.BookGuid;
                if (!Directory.Exists(folder))
                    Directory.CreateDirectory(folder);

                // Writes a short description of the book into the folder, with class, branch and
                // book name trimmed, the publisher and the current local time, using the system
                // default encoding.
                File.WriteAllLines(folder + "\\Doküman Bilgisi.txt",
                    new List<String> { "DOKÜMAN BİLGİSİ", " ", DocumentInfo.BaseDocument.BookContent.ClassName.Trim(), 
                    DocumentInfo.BaseDocument.BookContent.BranchName.Trim(), DocumentInfo.BaseDocument.BookContent.BookName.Trim(), 
                    DocumentInfo.BaseDocument.Publisher,
                    "İndirilme tarihi: " + DateTime.Now.ToString("d MMMM yyyy, HH:mm") }.ToArray(), System.Text.Encoding.Default);

                viewbox.Visibility = Visibility.Hidden;
                txtInenByte.Foreground = new SolidColorBrush(Colors.Yellow);
                txtInenByte.Text = "Dosya genişletiliyor...";

                // Same dispatcher flush as in DokumanIndir, so the "extracting" text shows before
                // the blocking extraction starts.
                Application.Current.Dispatcher.Invoke(
                    DispatcherPriority.Background, new Action(delegate { }));

                // A trailing separator is appended so a sibling folder whose name merely starts
                // with the GUID cannot pass the prefix check below.
                var targetRoot = Path.GetFullPath(folder);
                if (!targetRoot.EndsWith(Path.DirectorySeparatorChar.ToString()))
                    targetRoot += Path.DirectorySeparatorChar;

                using (var zip = ZipFile.OpenRead(_temporaryDownloadDocument))
                {
                    foreach (ZipArchiveEntry entry in zip.Entries)
                    {
                        // Every entry path is resolved to an absolute path and must stay under the
                        // target folder; an entry that resolves elsewhere throws, leaving any
                        // entries already written in place, and the finally block still removes
                        // the temp zip.
                        var fullZipToPath = Path.GetFullPath(Path.Combine(folder, entry.FullName));
                        if (!fullZipToPath.StartsWith(targetRoot, StringComparison.OrdinalIgnoreCase))
                            throw new Exception("Geçersiz dosya yolu: " + entry.FullName);
                        // An empty Name means the entry ends with a separator and stands for a
                        // folder, so only the folder is created.
                        if (entry.Name == "")
                            Directory.CreateDirectory(Path.GetDirectoryName(fullZipToPath)); // klasor entryde yoksa yarat
                        else
                        {
                            var directory = Path.GetDirectoryName(fullZipToPath);
                            if (!Directory.Exists(directory) && directory != null)
                                Directory.CreateDirectory(directory);

                            // Overwrite is on, so re-downloading a book replaces the files it
                            // extracted before.
                            entry.ExtractToFile(fullZipToPath, true);
                        }
                    }
                }

                // A book with the same GUID is added to the library only once, so a re-download
                // reuses the existing entry.
                if (Core.Models.Library.Books.FirstOrDefault(x => x.BaseDocument.BookContent.BookGuid == DocumentInfo.BaseDocument.BookContent.BookGuid) == null)
                {
                    // Kütüphaneye ekle
                    Core.Models.Library.AddBook(new Document
                    {
                        BookContent = DocumentInfo.BaseDocument.BookContent,
                        Folder = DocumentInfo.BaseDocument.BookContent.BookGuid,
                        PaperWidthMm = DocumentInfo.BaseDocument.PaperWidthMm,
                        PaperHeightMm = DocumentInfo.BaseDocument.PaperHeightMm,
                        Tmp1 = "",
                        Tmp2 = "",
                        Tmp3 = "",
                        Tmp4 = "",
                        Tmp5 = "",
                        Publisher = DocumentInfo.BaseDocument.Publisher
                    });
                }

                DocumentInfo.LocalDocument = true;
                DownloadCompleted?.Invoke();

                // The delete control appears right away when the library is in edit mode, since
                // the book has just become local.
                if (CommonService.LibraryInEditMode)
                    viewSil.Visibility = Visibility.Visible;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A229");
            }
            finally
            {
                // Runs on success and failure alike: it hides the overlay, restores full opacity
                // from the 0.5 set in usrKitap_Loaded, and deletes the temp zip, ignoring any
                // delete error.
                grdDownlingGosterge.Visibility = Visibility.Hidden;
                Opacity = 1;
                try
                {
                    if (File.Exists(_temporaryDownloadDocument))
                        File.Delete(_temporaryDownloadDocument);
                }
                catch (Exception)
                {
                }
            }
        }

        private void webClient_DownloadProgressChanged(object sender, DownloadProgressChangedEventArgs e)
        {
            try
            {
                // Divides by 1048576 (2^20) to get megabytes; 3670016 bytes give 3.5 and show one
                // decimal, while from 40 upward the value is rounded to a whole number, so
                // 52428800 bytes show "50 Mb...".
                var totalBytes = (e.BytesReceived / 1048576.0);

                txtInenByte.Text = totalBytes >= 40 ? Math.Round(totalBytes) + " Mb..." : Math.Round(totalBytes, 1) + " Mb...";
                Application.Current.Dispatcher.Invoke(
                    DispatcherPriority.Background, new Action(delegate { }));
            }
            catch (Exception)
            {
            }
        }

        private Storyboard _rotateAnimation;

        private void AnimasyonBaslat()
        {
            // When the "rotate" resource is missing, the spinner's viewbox is hidden instead, and
            // the completion handler skips stopping it because the field stays null.
            _rotateAnimation = TryFindResource("rotate") as Storyboard;
            if (_rotateAnimation == null)
            {
                viewbox.Visibility = Visibility.Hidden;
                return;
            }

            _rotateAnimation.Begin();
        }

        private void usrKitap_MouseLeave(object sender, MouseEventArgs e)
        {
            grdUstRenk.Background = new SolidColorBrush(Colors.Transparent);
        }

        private void usrKitap_MouseEnter(object sender, MouseEventArgs e)
        {
            grdUstRenk.Background = new SolidColorBrush(Color.FromArgb(40, 2, 2, 160));
        }

        private void usrKitap_Loaded(object sender, RoutedEventArgs e)
        {
            // Matching by book GUID, a book already in the library replaces DocumentInfo and is
            // treated as local; any other book is drawn at half opacity until a download finishes.
            var existingBook = Core.Models.Library.Books.FirstOrDefault(x => x.BaseDocument.BookContent.BookGuid == DocumentInfo.BaseDocument.BookContent.BookGuid);
            if (existingBook != null)
            {
                DocumentInfo = existingBook;
                DocumentInfo.LocalDocument = true;
            }
            else
                Opacity = 0.5;

            var s = TryFindResource("Storyboard1") as Storyboard;
            if (s != null)
            {
                s.Begin();
                // When the entrance storyboard ends, story_Completed removes the grid's effect.
                s.Completed += story_Completed;
            }

            // A local cover is read on a worker thread by LoadBookCover, which hands all control
            // updates back to the dispatcher; a remote book hides the re-download control and
            // fetches its cover from CoverLink.
            if (DocumentInfo.LocalDocument)
            {
                var t = new Thread(LoadBookCover);
                t.Start();
            }
            else
            {
                viewYenidenIndir.Visibility = Visibility.Hidden;
                KapakIndir();
            }
        }

        private void story_Completed(object sender, EventArgs e)
        {
            grdMain.Effect = null;
        }

        private void KapakIndir()
        {
            try
            {
                // A cover file left at CoverTempFileName is reused without downloading it again;
                // download errors are swallowed, so the cover simply stays empty.
                if (File.Exists(DocumentInfo.CoverTempFileName))
                {
                    IndirilenKapakResminiYukle();
                    return;
                }

                var wc = new WebClient();
                wc.DownloadFileCompleted += wc_DownloadFileCompleted;
                wc.DownloadFileAsync(new Uri(DocumentInfo.BaseDocument.BookContent.CoverLink), DocumentInfo.CoverTempFileName);
            }
            catch (Exception)
            {
            }
        }

        void wc_DownloadFileCompleted(object sender, AsyncCompletedEventArgs e)
        {
            try
            {
                // A failed or cancelled cover download leaves the image unset.
                if (e.Error != null || e.Cancelled)
                    return;

                IndirilenKapakResminiYukle();
            }
            catch (Exception)
            {
            }
        }

        private void IndirilenKapakResminiYukle()
        {
            if (!File.Exists(DocumentInfo.CoverTempFileName))
                return;

            var coverBytes = File.ReadAllBytes(DocumentInfo.CoverTempFileName);
            File.WriteAllBytes(DocumentInfo.CoverTempFileName, coverBytes);

            // OnLoad caching decodes the whole image while the stream is open, so disposing the
            // stream afterwards is fine.
            using (var ms = new MemoryStream(coverBytes))
            {
                var decoder = BitmapFrame.Create(ms, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                // Each axis is scaled by shelf size divided by pixel size, so the cover fills the
                // slot whatever the source resolution.
                imgCover.Source = new TransformedBitmap(decoder, new ScaleTransform(
                    DocumentInfo.DocumnetShelfWidth / decoder.PixelWidth, DocumentInfo.DocumentShelfHeight / decoder.PixelHeight));
            }
        }

        /// <summary>
        /// Runs off the UI thread; it only does file checks here, and every change to a control
        /// goes through Dispatcher.BeginInvoke.
        /// </summary>
        private void LoadBookCover()
        {
            try
            {
                // Extracted books are looked up under ExeDirectory\Library\ with the document's
                // Folder value, and a missing folder is reported through the catch block.
                var folder = Core.Models.Library.ExeDirectory + "\\Library\\" + DocumentInfo.BaseDocument.Folder;
                if (!Directory.Exists(folder))
                    throw new Exception(DocumentInfo.BaseDocument.BookContent.BookName + DocumentInfo.BaseDocument.BookContent.BookName + "\n\nDoküman Klasörü Yok!");

                // The thumbnail extension comes from AppSettingsModel, and a missing thumbnail
                // shows the class and book name as text on a light background instead.
                var coverUrl = folder + "\\Book\\Images\\Pages\\Thumbs\\cover." + AppSettingsModel.ThumbImageExtension;
                if (File.Exists(coverUrl))
                    Dispatcher.BeginInvoke(new Action(() =>
                    {
                        using (var fs = new FileStream(coverUrl, FileMode.Open, FileAccess.Read))
                        {
                            var ms = new MemoryStream();
                            fs.CopyTo(ms);

                            // The file bytes go through CommonService.Encrypt before decoding, so
                            // the stored thumbnail is not a directly readable image.
                            using (var ms2 = new MemoryStream(CommonService.Encrypt(ms.ToArray())))
                            {
                                var decoder = BitmapFrame.Create(ms2, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                                imgCover.Source = new TransformedBitmap(decoder, new ScaleTransform(
                                    DocumentInfo.DocumnetShelfWidth / decoder.PixelWidth, DocumentInfo.DocumentShelfHeight / decoder.PixelHeight));
                            }
                        }
                    }));
                else
                    Dispatcher.BeginInvoke(new Action(() =>
                    {
                        imgCover.Stretch = Stretch.Uniform;
                        grdMain.Background = new SolidColorBrush(Colors.WhiteSmoke);
                        txtErrorInfo.Text = DocumentInfo.BaseDocument.BookContent.ClassName + "\n" + DocumentInfo.BaseDocument.BookContent.BookName;
                    }));
            }
            catch (Exception ex)
            {
                // On failure the grid is shrunk to 117 by 150, the exception text is shown in
                // place of the cover, and the image is cleared.
                var usrKitap = this;
                Dispatcher.BeginInvoke(new Action(() =>
                {
                    usrKitap.grdMain.Background = new SolidColorBrush(Colors.WhiteSmoke);
                    usrKitap.grdMain.Height = 150;
                    usrKitap.grdMain.Width = 117;
                    usrKitap.txtErrorInfo.Text = ex.Message;
                    usrKitap.imgCover.Source = null;
                }));
            }
        }

        /// <summary>
        /// Hover feedback: the enter and leave handlers switch p1, and p3 below, between DodgerBlue
        /// and black.
        /// </summary>
        private void MEnter(object sender, MouseEventArgs e)
        {
            p1.Fill = new SolidColorBrush(Colors.DodgerBlue);
        }

        private void MLeave(object sender, MouseEventArgs e)
        {
            p1.Fill = new SolidColorBrush(Colors.Black);
        }

        private void MEnter2(object sender, MouseEventArgs e)
        {
            p3.Fill = new SolidColorBrush(Colors.DodgerBlue);
        }

        private void MLeave2(object sender, MouseEventArgs e)
        {
            p3.Fill = new SolidColorBrush(Colors.Black);
        }

        /// <summary>
        /// Marking the event handled first stops it bubbling further up, to outer handlers such as
        /// usrKitap_MouseDown.
        /// </summary>
        private void YenidenIndirClicked(object sender, MouseButtonEventArgs e)
        {
            e.Handled = true;
            try
            {
                // Passes true as the local flag, since this path is for books that are already
                // present.
                var form = new AskContent(GetDokumanAciklama(), true);
                if (form.ShowDialog() != true)
                    return;

                _downloadContent = form.DownloadContent;

                var exeConfig = Core.Services.CommonService.Resources.SettingsResource;
                // Settings come from a "Settings.ini" resource inside the executing assembly, read
                // as lines split on '\n'.
                var rm = new ResourceManager(exeConfig, Assembly.GetExecutingAssembly());
                var bytes = rm.GetObject("Settings.ini") as byte[];

                var setting = new LibrarySetting();
                // Without the resource, a default LibrarySetting is used; a null result from
                // LoadSettings aborts with a message box.
                if (bytes != null)
                    setting = SettingService.LoadSettings(System.Text.Encoding.Default.GetString(bytes).Split('\n'));

                if (setting == null)
                    throw new Exception("Doküman indirmek için ayarlara erişilemiyor!");

                // Login is asked for only when the settings demand a password and the session has
                // not been refreshed yet; a refused login cancels the download silently.
                if (setting.PasswordProtected && !CommonService.User.sessionUpdated)
                    if (!IsLoginSuccessfull())
                        return;

                DokumanIndir();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E886");
            }
        }

        /// <summary>
        /// Returns true either when the credentials stored in user.inf verify and the drive serial
        /// matches, or when the user logs in through LoginForm; any exception shows a message and
        /// returns false.
        /// </summary>
        private static bool IsLoginSuccessfull()
        {
            try
            {
                if (!CommonService.IsOnline())
                    throw new Exception("İnternet bağlantınız yok.");

                //File Previously Created
                var orig = AppDomain.CurrentDomain.BaseDirectory;
                if (!orig.EndsWith("\\"))
                    orig += "\\";

                var fileName = orig + "user.inf";
                // user.inf must hold at least three lines, each passed through
                // EncDec.TextEncryptDecrypt; a short or unreadable file is swallowed by the inner
                // catch and falls through to the login form.
                if (File.Exists(fileName))
                    try
                    {
                        var okunanSatirlar = File.ReadAllLines(fileName, System.Text.Encoding.Default);

                        var p = new EncryptionService();
                        var mail = EncDec.TextEncryptDecrypt(okunanSatirlar[0]);
                        var par = EncDec.TextEncryptDecrypt(okunanSatirlar[1]);
                        var seriNo = EncDec.TextEncryptDecrypt(okunanSatirlar[2]);

                        // The stored login counts only when CommonService.VerifyUser returns an
                        // empty string and the third line equals the drive serial of the
                        // executable.
                        if (CommonService.VerifyUser(mail, par) == ""
                            && seriNo == CommonService.GetExeDriveSerialNumber())
                            return true;
                    }
                    catch
                    {
                    }

                var loginFormu = new LoginForm(true);
                if (loginFormu.ShowDialog() != true)
                    return false;

                CommonService.User.mail = loginFormu.UserLoginInfo.Mail;
                CommonService.User.password = loginFormu.UserLoginInfo.Password;
                // Setting sessionUpdated makes later re-downloads skip this login step; the device
                // description is cleared as well.
                CommonService.User.sessionUpdated = true;
                CommonService.User.deviceDescription = "";

                return true;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A219");
                return false;
            }
        }
    }
}
