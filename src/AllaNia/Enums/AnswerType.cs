/*
 * Declares no named members; a variable of it defaults to zero.
 */
namespace AllaNia.Enums
{
    public enum AnswerType
    {
    }
}
