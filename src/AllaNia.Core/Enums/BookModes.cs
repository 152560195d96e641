/*
 * How the book is shown; CommonService.BookMode starts at Normal.
 */
namespace AllaNia.Core.Enums
{
    public enum BookModes
    {
        Normal,
        Presentation,
        PreparePresentation
    }
}
