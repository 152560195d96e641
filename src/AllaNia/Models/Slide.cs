using System.Collections.Generic;

namespace AllaNia.Models
{
    /// <summary>
    /// One item of slides.xml: its id and its slide pages in order.
    /// </summary>
    public class Slide
    {
        public string Id { get; set; }
        public List<SingleSlide> Pages { get; set; } = new List<SingleSlide>();
    }
}
