using System;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Runtime.InteropServices;
using System.ServiceModel;
using System.Text;
using System.Windows;
using System.Windows.Threading;
using AllaNia.Core.Enums;
using AllaNia.Core.Models;
using AllaNia.Core.PublService;
using AllaNia.Core.UserControls;

namespace AllaNia.Core.Services
{
    /// <summary>
    /// State and helpers shared by every screen of the book program: the open book's folders, the
    /// embedded resource sets, the signed-in user and the message windows.
    /// </summary>
    public static class CommonService
    {
        public static BookModes BookMode = BookModes.Normal;
        public static PageDisplayType PageDisplayType = PageDisplayType.Single;
        public static PageDisplayType PreviousPageDisplayType = PageDisplayType.Single;
        public static bool ActivityIsShowing;
        public static bool DocumentDownloadInProgress;
        public static bool PageNoCanBeEntered = true;
        public static bool LibraryInEditMode;
        public static bool EmptyPageIsOpen;
        public static DocumentClass DownloadedDocument;
        public static double QuestionIconPlacementQoefficient = 1;
        public static string SessionKey = "";
        public static PubUserInfo User = new PubUserInfo();

        public static class Paths
        {
            public static string ExeDirectory = AppDomain.CurrentDomain.BaseDirectory;
            public static string BookBaseFolderName = "Book";
            public static string BaseBookDirectory = "";
            public static string TempDirectory = Path.Combine(Path.GetTempPath(), "AllaNia") + "\\";
            public static string BookTempFile = Path.Combine(Path.GetTempPath(), "AllaNia", "book.tmp");
        }

        /// <summary>
        /// Base names of the resource sets embedded in the program.
        /// </summary>
        public static class Resources
        {
            public const string SettingsResource = "AllaNia.Resources.SettingsResource";
            public const string LibraryResource = "AllaNia.Resources.LibraryResource";
            public const string PublisherImages = "AllaNia.Resources.PublisherImages";
            public const string UnitImagesResource = "AllaNia.Resources.UnitImagesResource";
            public const string JsonResource = "AllaNia.Resources.JsonResource";
            public const string ActivitiesImagesResource = "AllaNia.Resources.ActivitiesImagesResource";
            public const string QuizImagesResource = "AllaNia.Resources.QuizImagesResource";
            public const string PageResource = "AllaNia.Resources.PageResource";
            public const string ThumbPagesResource = "AllaNia.Resources.ThumbPagesResource";
            public const string PosterImages = "AllaNia.Resources.PosterImages";
            public const string SoundResource = "AllaNia.Resources.SoundResource";
            public const string VideoResource = "AllaNia.Resources.VideoResource";
            public const string FlashCardResource = "AllaNia.Resources.FlashCardResource";
        }

        public static MessageBoxResult ShowMessage(string message, string title = "", string messageCode = "",
            MessageBoxButton button = MessageBoxButton.OK, MessageBoxImage icon = MessageBoxImage.None)
        {
            var window = new Message(message, title, messageCode, button, icon, MessageBoxResult.None);
            window.ShowDialog();
            return window.MessageResult;
        }

        public static MessageBoxResult ShowMessage(string message, string title, MessageBoxButton button, MessageBoxImage icon)
        {
            return ShowMessage(message, title, "", button, icon);
        }

        public static MessageBoxResult ShowError(string message, string title, string messageCode = "",
            MessageBoxButton button = MessageBoxButton.OK, MessageBoxImage icon = MessageBoxImage.Hand)
        {
            return ShowMessage(message, title, messageCode, button, icon);
        }

        /// <summary>
        /// Book pages, covers and media are stored in the publisher's encoded form; decoding them is
        /// not part of this program, so every caller ends in its own error path.
        /// </summary>
        public static byte[] Encrypt(byte[] data)
        {
            throw new NotSupportedException("Şifreli içerik açılamıyor.");
        }

        /// <summary>
        /// The publisher's request encoding is not part of this program.
        /// </summary>
        public static Jauab GetEncrypt(string text, string key)
        {
            throw new NotSupportedException("Şifreli içerik oluşturulamıyor.");
        }

        public static string GetGuid(bool withDashes = true)
        {
            return Guid.NewGuid().ToString(withDashes ? "D" : "N");
        }

        /// <summary>
        /// Lets the dispatcher handle what is queued so far, such as a loading screen's first paint.
        /// </summary>
        public static void DoEvents()
        {
            Application.Current?.Dispatcher.Invoke(DispatcherPriority.Background, new Action(delegate { }));
        }

        public static bool IsOnline()
        {
            return NetworkInterface.GetIsNetworkAvailable();
        }

        public static double ParseDouble(string value)
        {
            return double.Parse(value.Replace(',', '.'), CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// Signs the user in at the publisher's service. Returns "" on success, otherwise the reason.
        /// </summary>
        public static string VerifyUser(string mail, string password)
        {
            try
            {
                var client = new VideoSolutionClient(new BasicHttpBinding(), new EndpointAddress(SettingService.PublServiceUrl));
                var result = client.Login(mail, password);
                return result == null ? "Kullanıcı adı veya parola hatalı." : "";
            }
            catch (Exception ex)
            {
                return ex.Message;
            }
        }

        /// <summary>
        /// Serial number of the volume the program runs from; user.inf is bound to it.
        /// </summary>
        public static string GetExeDriveSerialNumber()
        {
            var root = Path.GetPathRoot(Paths.ExeDirectory);
            uint serial;
            if (!GetVolumeInformation(root, null, 0, out serial, out _, out _, null, 0))
                return "";
            return serial.ToString("X8");
        }

        [DllImport("kernel32.dll", CharSet = CharSet.Unicode, SetLastError = true)]
        private static extern bool GetVolumeInformation(string rootPathName, StringBuilder volumeNameBuffer,
            int volumeNameSize, out uint volumeSerialNumber, out uint maximumComponentLength, out uint fileSystemFlags,
            StringBuilder fileSystemNameBuffer, int fileSystemNameSize);
    }
}
