/*
 * Describes one book activity as BookModel reads it from activity JSON: where it sits in the book,
 * where it is placed on the page, its background, video, sound and flash card media, which tool
 * buttons to show, and its list of ActivityDetail elements.
 */
using AllaNia.Enums;
using System.Collections.Generic;

namespace AllaNia.Models
{
    public class ActivityModel
    {
        public int Page;
        public int RandomKey;
        public string Publisher;
        //Yayıncı Adı 
        public string DcoumentType;
        //Yayın Tipi
        public string DocumentTitle;
        //Yayın Adı
        public string Branch;
        public string SubBranch;
        public string Subject;
        public string SubSubject;
        public string Title;
        //Soru başlığı
        public bool IsAnswered;
        //Cevaplanmış
        public string SourceProject;
        public string HeaderColorHex;
        //Ünite no
        public int UnitNo;
        //Ünite Numarası

        public int LessonNo;
        //Konu numarası
        public int ActivityNo;
        public double XPosition;
        public double YPosition;
        public double Width;
        public double Height;
        public string StartEndPosition;
        public string ActivityMappedImagePath
        {
            // Returns a format string, not a finished path: the doubled braces leave a literal {0}
            // to be filled with a file name later. With UnitNo 3 the result is the base book
            // directory followed by Book\Activities\Images\Unit3\{0}.
            get { return string.Format("{0}Book\\Activities\\Images\\Unit{1}\\{{0}}", Services.CommonService.Paths.BaseBookDirectory, UnitNo); }
        }
        public string ActivityGeneralImagePath
        {
            // Same rule as the mapped path but without the unit folder, so one folder serves
            // images that belong to no single unit.
            get { return string.Format("{0}Book\\Activities\\Images\\{{0}}", Services.CommonService.Paths.BaseBookDirectory); }
        }
        public string ActivityBacground;
        public string ActivityVideo;


        // Etkinlik Ses
        public string SoundUri;


        // Flash Card bilgileri
        public string FlashCardImage;
        public bool HideActivityTool;

        public bool HasTrack;
        public bool ShowSolveActivity;
        public bool ShowReloadActivity;
        public bool ShowColorPalette;
        public ActivityType ActivityType;

        //ek açıklamalar
        public string ExtraContent;
        public List<ActivityDetail> ActivityDetail;
    }
}
