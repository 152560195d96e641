namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature that passes the sender plus the area's top and left offsets as doubles.
    /// </summary>
    public delegate void IconClickedEvetnHandler(object sender, double areaTop, double areaLeft);
}
