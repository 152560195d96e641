namespace AllaNia.Core.Models
{
    public class QuestionAnswer
    {
    }
}
