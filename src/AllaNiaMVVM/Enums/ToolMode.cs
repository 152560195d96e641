/*
 * Tool modes; Default is the only value.
 */
namespace AllaNia.Enums
{
    public enum ToolMode
    {
        Default
    }
}
