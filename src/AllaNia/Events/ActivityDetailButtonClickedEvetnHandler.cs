namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature whose only argument is the sender object; it returns nothing.
    /// </summary>
    public delegate void ActivityDetailButtonClickedEvetnHandler(object sender);
}
