namespace AllaNia.Services
{
    /// <summary>
    /// Folders of the book's resources under the book directory.
    /// </summary>
    public static class ResourceType
    {
        public const string PageResource = "Book/Images/Pages";
        public const string QuizImagesResource = "Book/Video/QuizVideo";
        public const string JsonResource = "Book/Data";
    }
}
