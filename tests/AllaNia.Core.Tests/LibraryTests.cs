/*
 * Checks that a book added to the local library is written to a data file under a temporary
 * ExeDirectory and read back with its fields by LoadLocalBookList.
 */
using System;
using System.IO;
using System.Linq;
using Xunit;
using Library = AllaNia.Core.Models.Library;

namespace AllaNia.Core.Tests
{
    public class LibraryTests
    {
        [Fact]
        public void DownloadedBookStaysInTheLocalLibrary()
        {
            Library.ExeDirectory = Path.Combine(Path.GetTempPath(), "allania-library-" + Guid.NewGuid().ToString("N")) + Path.DirectorySeparatorChar;
            Directory.CreateDirectory(Library.ExeDirectory);
            Library.LibraryDataFile = null;
            Library.Books.Clear();

            Library.AddBook(new Document
            {
                BookContent = new BookContent
                {
                    BookGuid = "b1", BookName = "Matematik; 5", ClassNo = 5, ClassName = "5. Sınıf", BranchNo = 2, BranchName = "Matematik"
                },
                Folder = "b1",
                PaperWidthMm = 210,
                PaperHeightMm = 297,
                Publisher = "Yayınevi"
            });
            // Books is read again from the data file, and Single requires that exactly the one
            // added book is listed.
            Library.LoadLocalBookList();

            var book = Library.Books.Single().BaseDocument;
            Assert.Equal("b1", book.BookContent.BookGuid);
            Assert.Equal("Matematik, 5", book.BookContent.BookName);
            Assert.Equal("5. Sınıf", book.BookContent.ClassName);
            Assert.Equal(297, book.PaperHeightMm);
            Assert.Equal("Yayınevi", book.Publisher);
        }
    }
}
