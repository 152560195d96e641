/*
 * Describes one interactive source placed on a book page, with its type, icon, placement and a
 * license date kept as text. LicenseDate turns that text into a DateTime, and ToString and
 * GetDescription build display text from the enum names, with Turkish labels in ToString.
 */
using System;
using AllaNia.Enums;

namespace AllaNia.Models
{
    public class ActivitySource
    {
        public int SourceId { get; set; }
        public int ContentId { get; set; }
        public int UnitNo { get; set; }
        public int LessonNo { get; set; }
        public int ActivityNo { get; set; }
        public string Description { get; set; }
        public int Page { get; set; }
        public string Content { get; set; }
        public GeneralTypes SourceType { get; set; }
        public Icon IconImage { get; set; }
        public SuppliesType SuppliesType { get; set; }
        public string Type { get; set; }
        public string LicenseDateStr { get; set; }
        public string StartEndPosition { get; set; }

        /// <summary>
        /// Expects day.month.year separated by dots. An empty string, a count of parts other than
        /// three (such as "a.b"), or any part that is not an integer each give the current time
        /// plus five days.
        /// </summary>
        public DateTime LicenseDate
        {
            get
            {
                if (LicenseDateStr.Trim() == "")
                    return DateTime.Now.Add(new TimeSpan(5, 0, 0, 0));

                var datearr = LicenseDateStr.Split('.');
                if (datearr.Length == 0 || datearr.Length != 3)
                    return DateTime.Now.Add(new TimeSpan(5, 0, 0, 0));
                int day;
                int month = 0;
                int year = 0;
                if (
                    !(
                        int.TryParse(datearr[0], out day) &&
                        int.TryParse(datearr[1], out month) &&
                        int.TryParse(datearr[2], out year)
                    )
                )
                    return DateTime.Now.Add(new TimeSpan(5, 0, 0, 0));
                // Numbers that parse but form no valid date, such as month 13, make the DateTime
                // constructor throw ArgumentOutOfRangeException.
                return new DateTime(year, month, day);
            }
        }

        public int YPosition { get; set; }
        public int XPosition { get; set; }
        public int Width { get; set; }
        public int Height { get; set; }

        public string IconType { get; set; }
        public string Direction { get; set; }
        public string Link { get; set; }


        public override string ToString()
        {
            // Enum.GetName returns null for a value that has no name, and the null-conditional
            // operator keeps ToUpper from running in that case, so the type part is left empty.
            string result = "Kaynak ID: " + SourceId + "   Nesne: " + Content + "   Tür: " + Enum.GetName(typeof(GeneralTypes), SourceType)?.ToUpper() + "   Tip: " +
                            Type + "\n" + "Ebatlar: " + Width + " x " + Height + "\n" + "Konum: " + XPosition + ":" + YPosition;

            if (Description.Trim() != "")
                result = result + "\n" + "Açıklama: " + Description;
            return result;
        }

        /// <summary>
        /// A non-blank Description, trimmed, is used only for the icon types "ogretmen" and
        /// "tablet"; in every other case the name of SourceType is returned.
        /// </summary>
        public string GetDescription()
        {
            if (IconType == "ogretmen" || IconType == "tablet")
            {
                return (Description.Trim() != "")
                    ? Description.Trim()
                    : Enum.GetName(typeof(GeneralTypes), SourceType);
            }

            return Enum.GetName(typeof(GeneralTypes), SourceType);
        }
    }
}
