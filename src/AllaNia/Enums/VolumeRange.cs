/*
 * Three volume levels, Low, Medium and High, with underlying values 0 to 2.
 */
namespace AllaNia.Enums
{
    public enum VolumeRange
    {
        Low,
        Medium,
        High
    }
}
