namespace AllaNia.Models
{
    /// <summary>
    /// One line of the table of contents.
    /// </summary>
    public class BookContentModel
    {
        public string Content { get; set; }
        public int StartPageNumber { get; set; }
        public double Margin { get; set; }
        public bool IsSubContent { get; set; }
    }
}
