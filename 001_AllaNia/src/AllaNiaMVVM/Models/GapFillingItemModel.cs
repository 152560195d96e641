namespace AllaNia.Models
{
    /// <summary>
    /// One gap of a gap-filling question: where it lies on the question and its answer.
    /// </summary>
    public class GapFillingItemModel
    {
        public double X { get; set; }
        public double Y { get; set; }
        public GapFillingItemTypes Type { get; set; }
        public string Answer { get; set; }
    }

    public enum GapFillingItemTypes
    {
        Default
    }
}
