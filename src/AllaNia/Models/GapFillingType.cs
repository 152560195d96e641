namespace AllaNia.Models
{
    /// <summary>
    /// One word of a gap-filling text; a hidden word is a gap to fill.
    /// </summary>
    public class GapFillingType
    {
        public string Text { get; set; }
        public bool IsHidden { get; set; }
        public bool Answered { get; set; }
        public int SpaceIndex { get; set; }
        public int QuestionNumber { get; set; }
        public int RandomOrderValue { get; set; }
    }
}
