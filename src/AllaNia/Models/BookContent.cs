/*
 * Catalogue entry for a book: its identifier, name and description, its class and branch as number
 * and name, cover link, dimensions and publisher.
 */
namespace AllaNia.Models
{
    public class BookContent
    {
        public string BookGuid { get; set; }
        public string BookName { get; set; }
        public string Description { get; set; }
        public int ClassNo { get; set; }
        public string ClassName { get; set; }
        public int BranchNo { get; set; }
        public string BranchName  { get; set; }
        public string CoverLink { get; set; }
        public string Dimensions { get; set; }
        public string PublisherGuid { get; set; }
        public string PublisherName { get; set; }
    }
}
