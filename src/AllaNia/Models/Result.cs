/*
 * Holds an integer value, with an error flag and its description.
 */
namespace AllaNia.Models
{
    public class Result
    {
        public int Value { get; set; }
        public bool HasError { get; set; }
        public string ErrorDescription { get; set; }
    }
}
