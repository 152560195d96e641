namespace AllaNia.Models
{
    /// <summary>
    /// BackgroundType keeps the enum's default value until set, while LineBreak starts at
    /// Breaks.Normal.
    /// </summary>
    public class BlankPageSettings
    {
        public AllaNia.Enums.BackgroundTypes BackgroundType;
        public string DrawingFileName;
        /// <summary>
        /// görsel kayıt yerini düzenlemek için eklendi.
        /// eski resmi kaydedince yeni kaydettiğimiz resme geçiş için
        /// </summary>
        public string SavedDrawingFileName;
        public Enums.Breaks LineBreak = Enums.Breaks.Normal;
    }
}
