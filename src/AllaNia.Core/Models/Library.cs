/*
 * Keeps the in-memory book list, filled in order from the decoded embedded list and then the local
 * Books.library file; a guid already listed is skipped, so an embedded entry wins over a local
 * one. AddBook appends one line to the local file and DeleteBook rewrites it without the book's
 * guid. Each usable line holds at least ten ';'-separated fields.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using AllaNia.Core.Services;

namespace AllaNia.Core.Models
{
    /// <summary>
    /// The books on this machine: those embedded in the program (LibraryDataFile, encoded) and
    /// those downloaded into the program's folder, listed one per line in Document.ToString form.
    /// </summary>
    public static class Library
    {
        /// <summary>
        /// Cleared and rebuilt by each LoadLocalBookList call.
        /// </summary>
        public static List<DocumentClass> Books = new List<DocumentClass>();
        public static string ExeDirectory = AppDomain.CurrentDomain.BaseDirectory;
        /// <summary>
        /// Encoded embedded list; when null, only the local file is read.
        /// </summary>
        public static byte[] LibraryDataFile;
        public static bool IsLoad;

        private static string LocalListFile
        {
            get { return ExeDirectory + "Library\\Books.library"; }
        }

        public static void LoadLocalBookList()
        {
            Books.Clear();
            // Decoded bytes are read as UTF-8 and split on '\n'; AddLines trims any trailing '\r'.
            if (LibraryDataFile != null)
                AddLines(Encoding.UTF8.GetString(EncDec.ByteEncryptDecrypt(LibraryDataFile)).Split('\n'));
            if (File.Exists(LocalListFile))
                AddLines(File.ReadAllLines(LocalListFile, Encoding.UTF8));
        }

        public static void AddBook(Document document)
        {
            Books.Add(new DocumentClass { BaseDocument = document });
            // Creates the Library folder if absent before the append.
            Directory.CreateDirectory(Path.GetDirectoryName(LocalListFile));
            File.AppendAllLines(LocalListFile, new[] { document.ToString() }, Encoding.UTF8);
        }

        public static void DeleteBook(DocumentClass document)
        {
            Books.Remove(document);
            if (!File.Exists(LocalListFile))
                return;
            // Lines are matched on their first field, the guid; every line with it is dropped, and
            // the embedded list is untouched.
            var guid = document.BaseDocument.BookContent.BookGuid;
            File.WriteAllLines(LocalListFile,
                File.ReadAllLines(LocalListFile, Encoding.UTF8).Where(x => x.Split(';')[0] != guid), Encoding.UTF8);
        }

        private static void AddLines(IEnumerable<string> lines)
        {
            foreach (var line in lines.Select(x => x.Trim('\r')).Where(x => x != ""))
            {
                var f = line.Split(';');
                // Lines with fewer than ten fields, or an already listed guid, are skipped; a
                // non-numeric field 2, 4, 6 or 7 makes int.Parse throw.
                if (f.Length < 10 || Books.Any(x => x.BaseDocument.BookContent.BookGuid == f[0]))
                    continue;
                Books.Add(new DocumentClass
                {
                    BaseDocument = new Document
                    {
                        BookContent = new BookContent
                        {
                            BookGuid = f[0], BookName = f[1], ClassNo = int.Parse(f[2]), ClassName = f[3],
                            BranchNo = int.Parse(f[4]), BranchName = f[5]
                        },
                        PaperWidthMm = int.Parse(f[6]),
                        PaperHeightMm = int.Parse(f[7]),
                        Publisher = f[8],
                        Folder = f[9]
                    }
                });
            }
        }
    }
}
