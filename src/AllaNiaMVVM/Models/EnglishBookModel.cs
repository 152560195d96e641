using System.Collections.Generic;

namespace AllaNia.Models
{
    /// <summary>
    /// The book's units and extras, read from the units JSON.
    /// </summary>
    public class EnglishBookModel
    {
        public List<EnglsihBookContent> Units { get; set; } = new List<EnglsihBookContent>();
        public List<EnglsihBookContent> Extras { get; set; } = new List<EnglsihBookContent>();
    }

    /// <summary>
    /// A unit or an extra with the page it starts on and its nested entries.
    /// </summary>
    public class EnglsihBookContent
    {
        public string Title { get; set; }
        public int Page { get; set; }
        public List<EnglsihBookContent> ExtrasContent { get; set; } = new List<EnglsihBookContent>();
    }
}
