namespace AllaNia.Models
{
    public class EnglsihBookContent
    {
    }
}
