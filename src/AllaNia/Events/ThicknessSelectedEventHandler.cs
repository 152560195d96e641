namespace AllaNia.Events
{
    /// <summary>
    /// Same shape as ThichknessSelected: one double, here named drawingThickness.
    /// </summary>
    public delegate void ThicknessSelectedEventHandler(double drawingThickness);
}
