namespace AllaNia.Core.Models
{
    /// <summary>
    /// One shape of a matching activity: a question (left) or an answer (right); shapes match
    /// when their AnswerIndex is the same.
    /// </summary>
    public class QuestionAnswer
    {
        public string Text { get; set; }
        public int AnswerIndex;
        public bool IsQuestion { get; set; }
        public bool IsUsed { get; set; }
        public int RandomOrderValue { get; set; }
    }
}
