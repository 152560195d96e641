using System.Collections.Generic;

namespace AllaNia.Presentation
{
    /// <summary>
    /// A saved presentation of the open book: the sources (ActivitySource.SourceId) chosen on its
    /// pages, the only ones shown while it is presented.
    /// </summary>
    public class PresentationData
    {
        public string PresentationName { get; set; }
        public long CreatedDateTick { get; set; }
        public int IsActive { get; set; } = 1;
        public List<int> SourceIds { get; set; } = new List<int>();
    }
}
