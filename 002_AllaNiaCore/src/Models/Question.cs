namespace AllaNia.Core.Models
{
    public class Question
    {
    }
}
