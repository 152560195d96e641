/*
 * Tool box kinds for gap-filling activities; FillBlanks is the only member.
 */
namespace AllaNia.Core.Enums
{
    public enum GapFillingToolBoxType
    {
        FillBlanks
    }
}
