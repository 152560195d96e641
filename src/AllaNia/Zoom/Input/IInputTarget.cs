namespace AllaNia.Zoom.Input
{
    /// <summary>
    /// Receives the pointer input of a zoom control.
    /// </summary>
    public interface IInputTarget
    {
    }
}
