/*
 * Blank page line spacing: 30, 20 and 45 pixels respectively.
 */
namespace AllaNia.Enums
{
    public enum Breaks
    {
        Normal,
        Narrow,
        Wide
    }
}
