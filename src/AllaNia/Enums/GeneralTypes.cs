/*
 * Two values: Undefined, the zero and default value, and Index.
 */
namespace AllaNia.Enums
{
    public enum GeneralTypes
    {
        Undefined,
        Index
    }
}
