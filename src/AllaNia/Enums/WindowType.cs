/*
 * Two window kinds, Local and Web, with underlying values 0 and 1.
 */
namespace AllaNia.Enums
{
   public enum WindowType
    {
        Local,
        Web
    }
}
