using System.Collections.Generic;
using System.Windows.Controls;

namespace AllaNia.Core.Models
{
    /// <summary>
    /// The book's home page content (units.json): its units and extras, and the tile sizes the
    /// home pages lay them out with.
    /// </summary>
    public class EnglishBookModel
    {
        public string Title { get; set; }
        public List<EnglsihBookContent> Units { get; set; } = new List<EnglsihBookContent>();
        public List<EnglsihBookContent> Extras { get; set; } = new List<EnglsihBookContent>();
        public int Rows { get; set; }
        public Orientation Orientation { get; set; }
        public double ImageWidth { get; set; }
        public double ImageHeight { get; set; }
        public double TextWidth { get; set; }
        public double TextHeight { get; set; }
    }
}
