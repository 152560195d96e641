namespace AllaNia.Core.Models
{
    public class GapFilling
    {
    }
}
