using System.Collections.Generic;

namespace AllaNia.Core.Models
{
    /// <summary>
    /// A gap-filling activity (ActivitiesBD.json): each question text marks its gaps with "::".
    /// </summary>
    public class GapFilling
    {
        public string Directive { get; set; } = "";
        public string Image { get; set; }
        public string Sound { get; set; }
        public List<string> Questions { get; set; } = new List<string>();
        public List<GapFillingType> Answers { get; set; } = new List<GapFillingType>();
    }
}
