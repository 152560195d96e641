/*
 * Checks ExamManager's file storage by pointing its static folder and data file at a new temporary
 * folder, adding and deleting exams, and reading everything back with LoadExams. The first test
 * covers exam names, active flags and the questions of one exam; the second a data file that ends
 * in a blank line.
 */
using System;
using System.IO;
using System.Linq;
using System.Text;
using AllaNia.Exam.Models;
using Xunit;

namespace AllaNia.Core.Tests
{
    public class ExamManagerTests
    {
        [Fact]
        public void ExamFileKeepsTheExamsAndTheirQuestions()
        {
            // A new folder per test keeps earlier data out of the static ExamManager paths; it
            // ends in a separator because file paths are built by adding names to it.
            var folder = Path.Combine(Path.GetTempPath(), "allania-exams-" + Guid.NewGuid().ToString("N")) + Path.DirectorySeparatorChar;
            Directory.CreateDirectory(folder);
            ExamManager.ExamMainFolder = folder;
            ExamManager.ExamDataFile = folder + "Exams.txt";
            ExamManager.Exams.Clear();

            var first = ExamManager.AddExam("Deneme 1", "5. Sınıf");
            // An exam's file is named by the millisecond it is made in, as a user makes one at a time.
            System.Threading.Thread.Sleep(2);
            var second = ExamManager.AddExam("Deneme 2", "5. Sınıf");
            // Question lines are semicolon separated; the assertions below expect the second field
            // as QuestionId and the last as Answer.
            File.WriteAllLines(folder + second.ExamFile, new[] { "1;42;300;120;B", "2;43;300;140;D" }, Encoding.Default);
            // After reloading, the deleted exam is still listed but inactive, and both names come
            // back in capitals, as the assertions show.
            ExamManager.DeleteExam(first.Id);

            ExamManager.LoadExams();
            var questions = ExamManager.GetSinavinSorulari(ExamManager.Exams.Single(x => x.Id == second.Id));

            Assert.Equal(new[] { "DENEME 1", "DENEME 2" }, ExamManager.Exams.Select(x => x.ExamName));
            Assert.Equal(new[] { false, true }, ExamManager.Exams.Select(x => x.IsActive));
            Assert.Equal(new[] { 42, 43 }, questions.Select(x => x.QuestionId));
            Assert.Equal("D", questions[1].Answer);
        }

        [Fact]
        public void AnExamIsAddedWhenTheExamFileHasABlankLine()
        {
            var folder = Path.Combine(Path.GetTempPath(), "allania-exams-" + Guid.NewGuid().ToString("N")) + Path.DirectorySeparatorChar;
            Directory.CreateDirectory(folder);
            ExamManager.ExamMainFolder = folder;
            ExamManager.ExamDataFile = folder + "Exams.txt";
            // The data file holds one exam followed by an empty line; the exam added after loading
            // it is expected to get Id 2, with the blank line neither counted nor breaking the
            // load.
            File.WriteAllText(ExamManager.ExamDataFile, "1;DENEME 1;5. Sınıf;0;0;1;E1;;;\r\n\r\n", Encoding.Default);

            ExamManager.LoadExams();
            ExamManager.AddExam("Deneme 2", "5. Sınıf");
            ExamManager.LoadExams();

            Assert.Equal(new[] { "DENEME 1", "DENEME 2" }, ExamManager.Exams.Select(x => x.ExamName));
            Assert.Equal(new[] { 1, 2 }, ExamManager.Exams.Select(x => x.Id));
        }
    }
}
