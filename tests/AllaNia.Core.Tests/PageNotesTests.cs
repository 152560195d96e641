/*
 * Writes two notes with Note.ToString into their own files in a temporary folder, then checks that
 * Note.ReadNotes brings back the note of one page with its text, position, colour and file name.
 */
using System;
using System.IO;
using System.Linq;
using System.Text;
using AllaNia.Core.Models;
using Xunit;

namespace AllaNia.Core.Tests
{
    public class PageNotesTests
    {
        /// <summary>
        /// A note is written as UserNote writes it when it leaves the board, and the book window
        /// reads its page's notes back with Note.ReadNotes.
        /// </summary>
        [Fact]
        public void SavedNoteComesBackWithItsPage()
        {
            var folder = Path.Combine(Path.GetTempPath(), "allania-notes-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(folder);
            // The two notes are on pages 12 and 13 in the same folder, so ReadNotes reads both and
            // the Single filter on PageIndex picks the one being checked.
            foreach (var note in new[]
                     {
                         new Note { FileName = Path.Combine(folder, "a.txt"), PageIndex = 12, Left = 340, Top = 95, FloorColorR = 255, FloorColorG = 245, FloorColorB = 157, Not = "Ödev: 3. soru\nyarın" },
                         new Note { FileName = Path.Combine(folder, "b.txt"), PageIndex = 13, Not = "başka sayfa" }
                     })
                File.WriteAllText(note.FileName, note.ToString(), Encoding.Default);

            var read = Note.ReadNotes(folder).Single(n => n.PageIndex == 12);

            // The line break and the Turkish letters in the text must survive writing and reading
            // with Encoding.Default.
            Assert.Equal("Ödev: 3. soru\nyarın", read.Not);
            Assert.Equal(340, read.Left);
            Assert.Equal(95, read.Top);
            Assert.Equal(157, read.FloorColorB);
            Assert.Equal(Path.Combine(folder, "a.txt"), read.FileName);
            // A folder that does not exist gives an empty list instead of an error.
            Assert.Empty(Note.ReadNotes(Path.Combine(folder, "none")));
        }
    }
}
