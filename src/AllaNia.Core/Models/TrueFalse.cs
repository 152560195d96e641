/*
 * Holds a true/false activity; each TrueFalseAnswer pairs a statement with its correct answer and
 * the one given.
 */
using System.Collections.Generic;

namespace AllaNia.Core.Models
{
    /// <summary>
    /// A true/false activity (ActivitiesDY.json): the statements and the answers offered for them.
    /// </summary>
    public class TrueFalse
    {
        public string Directive { get; set; } = "";
        public string Image { get; set; }
        public string Sound { get; set; }
        public List<string> AskTypes { get; set; } = new List<string>();
        public List<TrueFalseAnswer> Answers { get; set; } = new List<TrueFalseAnswer>();
    }

    public class TrueFalseAnswer
    {
        public string QuestionText { get; set; }
        public string TrueAnswer { get; set; }
        public string GivenAnswer { get; set; }
        /// <summary>
        /// IsAnswered is kept apart from GivenAnswer, which stays null until set.
        /// </summary>
        public bool IsAnswered { get; set; }
    }
}
