namespace AllaNia.Models
{
    public class GapFillingType
    {
    }
}
