namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature that gives each handler a single int page value.
    /// </summary>
    public delegate void BookClickedDelegate(int page);
}
