namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature that passes a drawing file name string and an int page index.
    /// </summary>
    public delegate void SaveDrawingEventHandler(string drawingFileName, int pageIndex);
}
