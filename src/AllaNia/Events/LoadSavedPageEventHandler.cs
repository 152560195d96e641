namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature that gives each handler one int page index.
    /// </summary>
    public delegate void LoadSavedPageEventHandler(int pageIndex);
}
