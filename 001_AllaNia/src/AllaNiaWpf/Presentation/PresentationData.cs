namespace AllaNia.Presentation
{
    /// <summary>
    /// A saved presentation of the open book.
    /// </summary>
    public class PresentationData
    {
        public string PresentationName { get; set; }
        public long CreatedDateTick { get; set; }
        public int IsActive { get; set; } = 1;
    }
}
