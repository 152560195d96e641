/*
 * One page in a Slide's Pages list: its id, image, sound and message.
 */
namespace AllaNia.Models
{
    public class SingleSlide
    {
        public string Id { get; set; }
        public string Image { get; set; }
        public string Sound { get; set; }
        public string Message { get; set; }
    }
}
