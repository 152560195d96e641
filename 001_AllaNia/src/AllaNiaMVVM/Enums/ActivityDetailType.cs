namespace AllaNia.Enums
{
    public enum ActivityDetailType
    {
    }
}
