using System.Collections.Generic;

namespace AllaNia.Models
{
    /// <summary>
    /// One item of slides.xml with its pages.
    /// </summary>
    public class Slide
    {
        public string Id { get; set; }
        public List<SingleSlide> Pages { get; set; } = new List<SingleSlide>();
    }

    public class SingleSlide
    {
        public string Image { get; set; }
        public string Sound { get; set; }
        public string Message { get; set; }
    }
}
