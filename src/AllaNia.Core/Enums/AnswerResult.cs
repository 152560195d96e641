/*
 * Outcome of checking an answer; Question.Result starts at None.
 */
namespace AllaNia.Core.Enums
{
    public enum AnswerResult
    {
        None,
        Null,
        Empty,
        True,
        False
    }
}
