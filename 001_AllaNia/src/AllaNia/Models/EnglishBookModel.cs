namespace AllaNia.Models
{
    public class EnglishBookModel
    {
    }
}
