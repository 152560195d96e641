namespace AllaNia.Zoom.Input
{
    /// <summary>
    /// Zoom state that a host shares with its zoom control.
    /// </summary>
    public interface IZoomServiceState
    {
    }
}
