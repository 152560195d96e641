namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature that passes one double eraser size to its handlers.
    /// </summary>
    public delegate void EraserSizeSelectedEventDelegate(double eraserSize);
}
