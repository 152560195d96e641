namespace AllaNia.Models
{
    /// <summary>
    /// Every flag defaults to false, so nothing is selected until set.
    /// </summary>
    public class DownloadContent
    {
        public bool DownloadBaseDocument;
        public bool DownloadVideos;
        public bool DownloadLectureVideos;

        //Saklanan Cihazdaki Bir Dosya İse Tikli TR
        public bool IsLocalDocument;
    }
}
