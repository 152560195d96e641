namespace AllaNia.Zoom.Input
{
    /// <summary>
    /// Draws through a zoom control.
    /// </summary>
    public interface IDrawTarget
    {
    }
}
