namespace AllaNia.Enums
{
    public enum HomePageDisplayType
    {
    }
}
