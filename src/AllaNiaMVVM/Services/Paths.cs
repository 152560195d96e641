using System;

namespace AllaNia.Services.CommonService
{
    public static class Paths
    {
        /// <summary>
        /// The folder holding the book's "Book" folder, ending with a separator; the book that ships
        /// with the program lies beside it.
        /// </summary>
        public static string BaseBookDirectory { get; set; } = AppContext.BaseDirectory;
    }
}
