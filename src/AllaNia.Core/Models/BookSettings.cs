using System;
using System.IO;
using AllaNia.Core.Services;

namespace AllaNia.Core.Models
{
    /// <summary>
    /// What the program remembers of a book between runs: the page it was left at. Kept in
    /// BookSettings.txt in the book's folder.
    /// </summary>
    public class BookSettings
    {
        public int LastPage { get; set; }

        private static string DataFile
        {
            get { return CommonService.Paths.BaseBookDirectory + "BookSettings.txt"; }
        }

        public BookSettings GetBookSettings(string bookTitle)
        {
            int lastPage;
            if (File.Exists(DataFile) && int.TryParse(File.ReadAllText(DataFile).Trim(), out lastPage))
                LastPage = lastPage;
            return this;
        }

        public void SaveBookSettings()
        {
            File.WriteAllText(DataFile, LastPage.ToString());
        }
    }
}
