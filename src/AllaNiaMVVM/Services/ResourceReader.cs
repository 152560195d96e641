using System;
using System.IO;

namespace AllaNia.Services
{
    /// <summary>
    /// Reads the book's resource files from the book directory.
    /// </summary>
    public static class ResourceReader
    {
        /// <summary>
        /// Returns the file's bytes, or null when the book has no such file. Encrypted resources
        /// (decrypt true) cannot be read by this program: it has no key for them.
        /// </summary>
        public static byte[] GetResourceBytes(string resourceType, string fileName, bool decrypt)
        {
            if (decrypt)
                throw new NotSupportedException($"{fileName} şifreli, açılamıyor!");
            var path = Path.Combine(CommonService.Paths.BaseBookDirectory, resourceType, fileName);
            if (!File.Exists(path))
                return null;
            return File.ReadAllBytes(path);
        }
    }
}
