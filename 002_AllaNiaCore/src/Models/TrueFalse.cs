namespace AllaNia.Core.Models
{
    public class TrueFalse
    {
    }
}
