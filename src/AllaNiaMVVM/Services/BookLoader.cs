/*
 * Extension that reads Main, Units, Definition, Activities and Info JSON from Book/Data. It passes
 * their bytes to BookModel.LoadBook and returns its result.
 */
using AllaNia.Models;

namespace AllaNia.Services
{
    public static class BookLoader
    {
        /// <summary>
        /// Loads the book from the JSON files of the book directory.
        /// </summary>
        public static bool LoadBook(this BookModel book)
        {
            // No file is decrypted. A missing file is passed as null, since ResourceReader returns
            // null for absent files.
            return book.LoadBook(
                ResourceReader.GetResourceBytes(ResourceType.JsonResource, "Main.json", false),
                ResourceReader.GetResourceBytes(ResourceType.JsonResource, "Units.json", false),
                ResourceReader.GetResourceBytes(ResourceType.JsonResource, "Definition.json", false),
                ResourceReader.GetResourceBytes(ResourceType.JsonResource, "Activities.json", false),
                ResourceReader.GetResourceBytes(ResourceType.JsonResource, "Info.json", false));
        }
    }
}
