namespace AllaNia.Enums
{
    public enum ActivityType
    {
    }
}
