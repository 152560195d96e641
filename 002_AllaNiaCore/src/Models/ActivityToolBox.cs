namespace AllaNia.Core.Models
{
    public class ActivityToolBox
    {
    }
}
