namespace AllaNia.Models
{
    /// <summary>
    /// A question of the book, read from its definition JSON.
    /// </summary>
    public class Question : Definition
    {
    }
}
