/*
 * Describes one element of an activity: its placement and size, path and point strings, image
 * paths, whether it is a correct answer or a question, its group, text and type. ActivityModel
 * keeps a list of these, and BookModel fills that list from activity JSON.
 */
using AllaNia.Enums;

namespace AllaNia.Models
{
    public class ActivityDetail
    {
        public string Name { get; set; }
        public int YPosition { get; set; }
        public int XPosition { get; set; }
        public int Width { get; set; }
        public int Height { get; set; }
        public string TrackPath { get; set; }
        public string StartEndPosition { get; set; }
        public string PathData { get; set; }
        public string Points { get; set; }
        public string ImagePath { get; set; }
        public string TraceImagePath { get; set; }
        public bool IsCorrect { get; set; }
        public int Group { get; set; }
        public bool IsQuestion { get; set; }
        public string Text { get; set; }
        public int RandomOrderValue { get; set; }
        public bool IsUsed;
        public ActivityDetailType DetailType { get; set; }
        public string BaseImagePath { get; set; }
        public bool IsInfinite { get; set; }
    }
}
