using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;

namespace AllaNia.Core.Models
{
    /// <summary>
    /// A sticky note on a page (or a question) and the file it is kept in. ToString gives the
    /// file's text and Parse reads it back.
    /// </summary>
    public class Note
    {
        public string FileName;
        public string Not;
        public int SecondPage;
        public int PageIndex;
        public int QuestionIndex;
        public int Left;
        public int Top;
        public byte FloorColorR;
        public byte FloorColorG;
        public byte FloorColorB;

        /// <summary>
        /// One line of fields separated by ';', then the note's text.
        /// </summary>
        public override string ToString()
        {
            return $"{PageIndex};{SecondPage};{QuestionIndex};{Left};{Top};{FloorColorR};{FloorColorG};{FloorColorB}\n{Not}";
        }

        /// <summary>
        /// The notes kept in folder, one .txt file each as UserNote writes them.
        /// </summary>
        public static List<Note> ReadNotes(string folder)
        {
            if (!Directory.Exists(folder))
                return new List<Note>();
            return Directory.GetFiles(folder, "*.txt")
                .Select(file => Parse(file, File.ReadAllText(file, Encoding.Default)))
                .ToList();
        }

        public static Note Parse(string fileName, string text)
        {
            var lines = text.Split(new[] { '\n' }, 2);
            var f = lines[0].Trim('\r').Split(';');
            return new Note
            {
                FileName = fileName,
                PageIndex = int.Parse(f[0]),
                SecondPage = int.Parse(f[1]),
                QuestionIndex = int.Parse(f[2]),
                Left = int.Parse(f[3]),
                Top = int.Parse(f[4]),
                FloorColorR = byte.Parse(f[5]),
                FloorColorG = byte.Parse(f[6]),
                FloorColorB = byte.Parse(f[7]),
                Not = lines.Length > 1 ? lines[1] : ""
            };
        }
    }
}
