/*
 * Book record that combines catalogue data with publisher, folder, paper size and five spare text
 * fields, and writes them out as one line.
 */
namespace AllaNia.Models
{
    public class Document
    {
        public BookContent BookContent = new BookContent();
        public string Tmp1 = "";
        public string Tmp2 = "";
        public string Tmp3 = "";
        public string Tmp4 = "";
        public string Tmp5 = "";
        public string Publisher;
        public string Folder;
        public int PaperWidthMm;
        public int PaperHeightMm;
        public override string ToString()
        {
            // Joins fifteen fields with semicolons. Only BookName has its own semicolons turned
            // into commas, so it stays a single field.
            return $"{BookContent.BookGuid};{BookContent.BookName.Replace(';', ',')};{BookContent.ClassNo};{BookContent.ClassName};{BookContent.BranchNo};{BookContent.BranchName};{PaperWidthMm};{PaperHeightMm};{Publisher};{Folder};{Tmp1};{Tmp2};{Tmp3};{Tmp4};{Tmp5}";
        }
    }
}
