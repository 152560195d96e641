/*
 * Plain data for one matching activity; shapes pair up through QuestionAnswer.AnswerIndex.
 */
using System.Collections.Generic;

namespace AllaNia.Core.Models
{
    /// <summary>
    /// A matching activity (ActivitiesCE.json, ActivitiesSB.json).
    /// </summary>
    public class MatchEvents
    {
        /// <summary>
        /// These strings default to empty rather than null.
        /// </summary>
        public string Directive { get; set; } = "";
        public string Image { get; set; } = "";
        public string Sound { get; set; } = "";
        public List<QuestionAnswer> Questions { get; set; } = new List<QuestionAnswer>();
        public List<QuestionAnswer> Answers { get; set; } = new List<QuestionAnswer>();
    }
}
