/*
 * Book-level settings that BookModel reads from info JSON: publisher, class, branch and type, page
 * range and sizes, button sizes, and feature flags such as presentation, exam and solution.
 * Culture derives the language from IsSpecial.
 */
using AllaNia.Enums;
using System.Security.Cryptography;

namespace AllaNia.Models
{
    public class BookInfo
    {
        public string PublisherName { get; set; }
        public string WebSite { get; set; }
        public string ClassName { get; set; }
        public int Class { get; set; }
        public string BranchName { get; set; }
        public int Branch { get; set; }
        public string QrCodeUrl { get; set; }
        public int FirstPage { get; set; }
        public string TypeName { get; set; }
        public int Type { get; set; }
        public int LastPage { get; set; }
        public int ButtonWidth { get; set; }
        public int ButtonHeight { get; set; }
        public int PaperWidth { get; set; }
        public int PaperHeight { get; set; }
        public bool SinglePage { get; set; }
        public int PageDifference { get; set; }
        public int Id { get; set; }
        public string BookName { get; set; }
        public string Description { get; set; }
        public bool Presentation { get; set; }
        public bool Exam { get; set; }
        public bool Solution { get; set; }

        public bool IsSpecial { get; set; }

        /// <summary>
        /// Joins the publisher, book and class names with " - ".
        /// </summary>
        public override string ToString()
        {
            return PublisherName + " - " + BookName + " - " + ClassName;
        }

        /// <summary>
        /// Gives "en" when IsSpecial is set and "tr-TR" otherwise, so it is never empty.
        /// BookModel.LoadBook sets the thread's UI culture from this value.
        /// </summary>
        public string Culture
        {
            get { return IsSpecial ? "en" : "tr-TR"; }
        }

        public bool IsTopBandActive { get; set; }
        public int BookOptionsCount { get; set; }

        public HomePageDisplayType HomePageDisplayType { get; set; }
    }
}
