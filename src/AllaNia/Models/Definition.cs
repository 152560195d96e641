using AllaNia.Enums;
using System.Collections.Generic;

namespace AllaNia.Models
{
    /// <summary>
    /// Yanıtlar gerçek sınav formundaki soru numaralarıyla eşleştirilmiş olmalıdır.
    /// </summary>
    public class Definition
    {
        public double QuestionPositionLeft;
        public double QuestionPositionTop;
        public string Publisher;
        //Yayıncı Adı 
        public string DcoumentType;
        //Yayın Tipi
        public string DocumentTitle;
        //Yayın Adı

        public int Difficulty;
        //Zorluk Derecesi
        public SolutionType SolutionType;
        public int Page;
        //Sayfa no metin tipli
        public int QuestionNo;
        //Tüm sınavdaki Soru no - sıralama numara
        public string Answer;
        // Şıklar
        public AnswerType AnswerType;
        //Şık Tipi
        public int OptionsCount;
        //Şık sayısı
        public int TestNo;
        //Test no
        public string Branch;
        //Branş
        public string SubBranch;
        //Alt Branş
        public string Subject;
        //Konu
        public string SubSubject;
        public string Title;

        //Soru başlığı
        public int QuestionId;
        /// <summary>
        /// Nullable, so JSON that omits it or holds null keeps it null rather than 0.
        /// </summary>
        public int? RootQuestionId;
        public string Group;
        //Grup
        public string Area;
        //Alan
        public string Level;
        //Seviye
        public string Chapter;
        //Bölüm
        public QuestionType QuestionType;
        /// <summary>
        /// Declared long so codes beyond the int range fit.
        /// </summary>
        public long SubjectCode;

        //Soru tipi
        public string TestId;
        
        // pdf cropperde kullanılıyor
        //taranmış sınav kitap eklemeleri için gerekli
        public double W;
        public double H;

        //soruların birleşik olarak çözüm gösterilip gösterilmeyeceği
        public bool IsSolutionUnitedQuestion;

        //alfabe boşluk doldurma alanları için
        public List<GapFillingItemModel> GapFillingItems;

        //tüm sorular için çözüm videosu atanmak istenirse
        public string VideoSolutionUrl;

        /// <summary>
        /// Short label; QuestionNo 4, TestNo 2 and Page 10 give "Soru: 4, Test: 2, Sayfa: 10".
        /// </summary>
        public override string ToString()
        {
            return $"Soru: {QuestionNo}, Test: {TestNo}, Sayfa: {Page}";
        }
    }
}
