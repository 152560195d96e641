namespace AllaNia.Core.Models
{
    public class MatchEvents
    {
    }
}
