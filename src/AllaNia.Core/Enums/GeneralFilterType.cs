/*
 * Fields a general filter can select on, plus a Null member.
 */
namespace AllaNia.Core.Enums
{
    public enum GeneralFilterType
    {
        Null,
        Publisher,
        Title,
        TestNo,
        Subject,
        SubSubject,
        QuestionType
    }
}
