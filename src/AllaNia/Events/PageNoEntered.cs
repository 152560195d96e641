namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature that gives handlers one int, the entered page index.
    /// </summary>
    public delegate void PageNoEntered(int enteredPageIndex);
}
