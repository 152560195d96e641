namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature with no parameters; it carries no theme data to handlers.
    /// </summary>
    public delegate void ColorThemeSelectedEventHandler();
}
