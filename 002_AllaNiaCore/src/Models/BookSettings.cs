namespace AllaNia.Core.Models
{
    public class BookSettings
    {
    }
}
