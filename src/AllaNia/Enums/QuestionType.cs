/*
 * Question kinds. MainWindow opens the last three, each in its own screen.
 */
namespace AllaNia.Enums
{
    public enum QuestionType
    {
        General,
        AcikUclu,
        YaziliSorulari,
        BoslukDoldurma
    }
}
