namespace AllaNia.Core.Models
{
    public class Note
    {
    }
}
