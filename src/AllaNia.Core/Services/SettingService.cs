using System;
using AllaNia.Core.Models;

namespace AllaNia.Core.Services
{
    /// <summary>
    /// The publisher's settings: its identity at the web service, and Settings.ini.
    /// </summary>
    public static class SettingService
    {
        public static string PublisherGuid = "";
        public static string CommKey = "";
        /// <summary>
        /// Address of the publisher's IVideoCozum service; this machine, since the real host can't be had.
        /// </summary>
        public static string PublServiceUrl = "http://127.0.0.1:8733/VideoCozum.svc";
        /// <summary>
        /// Where the publisher's book list (Service/YayinEvi) is asked for; this machine.
        /// </summary>
        public static string PublisherWebUrl = "https://127.0.0.1/";
        /// <summary>
        /// Where books are downloaded from (Service/KitapIndir); this machine.
        /// </summary>
        public static string DownloadWebUrl = "https://127.0.0.1/";

        /// <summary>
        /// Reads the "Name=Value" lines of Settings.ini; unknown names and bad values are skipped.
        /// </summary>
        public static LibrarySetting LoadSettings(string[] lines)
        {
            var setting = new LibrarySetting();
            foreach (var line in lines)
            {
                var parts = line.Split(new[] { '=' }, 2);
                if (parts.Length != 2)
                    continue;
                var name = parts[0].Trim();
                var value = parts[1].Trim();
                var property = typeof(LibrarySetting).GetProperty(name);
                if (property == null)
                    continue;
                try
                {
                    property.SetValue(setting, Convert.ChangeType(value, property.PropertyType));
                }
                catch (FormatException)
                {
                }
            }
            if (setting.PublisherGuid != null)
                PublisherGuid = setting.PublisherGuid;
            return setting;
        }
    }
}
