using AllaNia.Core.Enums;

namespace AllaNia.Core.Models
{
    /// <summary>
    /// A question of the book (its Definition) with the student's answer to it.
    /// </summary>
    public class Question : Definition
    {
        public string StudentAnswer = "";
        public bool IsAnswered;
        public AnswerResult Result = AnswerResult.None;
    }
}
