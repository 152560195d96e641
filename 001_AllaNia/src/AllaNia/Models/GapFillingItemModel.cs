namespace AllaNia.Models
{
    /// <summary>
    /// A gap of an alphabet gap-filling question, at X, Y on the page.
    /// </summary>
    public class GapFillingItemModel
    {
        public double X { get; set; }
        public double Y { get; set; }
        public double Width { get; set; }
        public double Height { get; set; }
    }
}
