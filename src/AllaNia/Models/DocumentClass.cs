/*
 * Wraps a Document with shelf placement and display size, a local flag and a cover temp file name.
 */
namespace AllaNia.Models
{
    public class DocumentClass
    {
        public Document BaseDocument = new Document();

        /// <summary>
        /// Both indexes start at -1, which lies outside any zero-based list.
        /// </summary>
        public int PageIndex = -1;
        public int ShelfIndex = -1;
        public double DocumnetShelfWidth;
        public double DocumentShelfHeight;
        public bool LocalDocument = true;
        public string CoverTempFileName;
        public override string ToString()
        {
            return BaseDocument.ToString();
        }
    }
}
