namespace AllaNia.ViewModels.Core
{
    /// <summary>
    /// A shape drawn on a page; saved and read back by JsonSerializer.
    /// </summary>
    public interface IBaseShape
    {
    }
}
