namespace AllaNia.Enums
{
    public enum QuestionType
    {
        Default,
        BoslukDoldurma
    }
}
