/*
 * Represents one page item of a book, with its id, its page names and the sources placed on it.
 */
using System.Collections.Generic;

namespace AllaNia.Models
{
    public class BookActivity
    {
        public int ItemId { get; set; }
        public string Page { get; set; }
        public string PageDisplayNo { get; set; }

        /// <summary>
        /// Falls back to ItemId when PageDisplayNo is null or empty, so item 12 with no display
        /// number shows "12".
        /// </summary>
        public string ShowPageNo => (!string.IsNullOrEmpty(PageDisplayNo))
            ? PageDisplayNo
            : ItemId.ToString();

        public override string ToString()
        {
            return "ID: " + ItemId + "   Sayfa: " + Page;
        }

        public List<ActivitySource> Sources { get; set; } = new List<ActivitySource>();
    }
}
