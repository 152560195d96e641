namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature with no parameters; it carries no download result or error.
    /// </summary>
    public delegate void DownloadCompletedEventHandler();
}
