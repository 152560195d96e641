/*
 * Drawing shape kinds; Line is the only value.
 */
namespace AllaNia.Enums
{
    public enum Shapes
    {
        Line
    }
}
