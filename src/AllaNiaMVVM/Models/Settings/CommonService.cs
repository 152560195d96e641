using System.IO;

namespace AllaNia.Models.Settings
{
    public static class CommonService
    {
        /// <summary>
        /// Where the user's drawings of a page ("p_" + page) or a question ("q_" + id) are kept.
        /// </summary>
        public static string GetUserFilesPath(string key)
        {
            return Path.Combine(Path.GetTempPath(), "AllaNia", key + ".json");
        }
    }
}
