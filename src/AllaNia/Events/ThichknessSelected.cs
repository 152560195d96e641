namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature that passes one double thickness value to each handler.
    /// </summary>
    public delegate void ThichknessSelected(double thickness);
}
