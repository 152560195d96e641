/*
 * Kind of home-page tile, held in EnglsihBookContent.UnitType: unit or extra.
 */
namespace AllaNia.Core.Enums
{
    public enum BookContentType
    {
        Unit,
        Extras,
        Songs,
        Animations,
        Posters,
        FlashCards
    }
}
