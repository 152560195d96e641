namespace AllaNia.Models
{
    public class GapFillingItemModel
    {
    }
}
