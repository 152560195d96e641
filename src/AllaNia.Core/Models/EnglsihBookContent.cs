using System.Collections.Generic;
using AllaNia.Core.Enums;

namespace AllaNia.Core.Models
{
    /// <summary>
    /// One tile of the home page: a unit, or an extra (songs, animations, posters, flash cards)
    /// whose items are in ExtrasContent.
    /// </summary>
    public class EnglsihBookContent
    {
        public int UnitNo { get; set; }
        public BookContentType UnitType { get; set; }
        public string Title { get; set; }
        public string Description { get; set; }
        public string Image { get; set; }
        public int Page { get; set; }
        public int Order { get; set; }
        public string ContentPath { get; set; }
        public ActivityType ActivityType { get; set; }
        public ActivityModel Activity { get; set; }
        public double Coefficient { get; set; }
        public double ImageWidth { get; set; }
        public double ImageHeight { get; set; }
        public double TextWidth { get; set; }
        public double TextHeight { get; set; }
        public List<EnglsihBookContent> ExtrasContent { get; set; } = new List<EnglsihBookContent>();
    }
}
