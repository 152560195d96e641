/*
 * How pages are laid out; CommonService starts both of its fields at Single.
 */
namespace AllaNia.Core.Enums
{
    public enum PageDisplayType
    {
        Single,
        Double,
        SingleHalf
    }
}
