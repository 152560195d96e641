namespace AllaNia.Models
{
    public enum GapFillingType
    {
    }
}
