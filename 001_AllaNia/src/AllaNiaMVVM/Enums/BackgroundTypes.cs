namespace AllaNia.Enums
{
    /// <summary>
    /// Background of a whiteboard or notes page; the names are the CommandParameter values of the
    /// background buttons.
    /// </summary>
    public enum BackgroundTypes
    {
        Null,
        Squared,
        Lined,
        Dotted,
        Izometrik,
        Music
    }
}
