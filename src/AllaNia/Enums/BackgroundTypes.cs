/*
 * Blank page backgrounds. Null, the zero value, paints plain white.
 */
namespace AllaNia.Enums
{
    public enum BackgroundTypes
    {
        Null,
        Lined,
        Squared,
        Dotted,
        Izometrik,
        Music
    }
}
