using System;
using System.Globalization;
using System.IO;
using System.Net.NetworkInformation;
using AllaNia.Core.Enums;
using AllaNia.Core.Models;
using AllaNia.Core.PublService;

namespace AllaNia.Core.Services
{
    /// <summary>
    /// State and helpers shared by every screen of the book program: the open book's folders, the
    /// embedded resource sets, the signed-in user and the message windows.
    /// </summary>
    public static partial class CommonService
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

        public static bool IsOnline()
        {
            return NetworkInterface.GetIsNetworkAvailable();
        }

        public static double ParseDouble(string value)
        {
            return double.Parse(value.Replace(',', '.'), CultureInfo.InvariantCulture);
        }
    }
}
