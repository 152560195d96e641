namespace AllaNia.Models
{
    /// <summary>
    /// A gap of a gap-filling question, at X, Y on the page: its size, its kind and its answer.
    /// </summary>
    public class GapFillingItemModel
    {
        public double X { get; set; }
        public double Y { get; set; }
        public double Width { get; set; }
        public double Height { get; set; }
        public GapFillingItemTypes Type { get; set; }
        public string Answer { get; set; }
    }

    public enum GapFillingItemTypes
    {
        Default
    }
}
