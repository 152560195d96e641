/*
 * Keeps the list of exams in memory and in a text file at ExamDataFile, one semicolon-separated
 * line per exam, while each exam's questions sit in a separate file named by its ExamFile under
 * ExamMainFolder. LoadExams replaces the list from disk, AddExam and DeleteExam change it and then
 * call SaveExam to rewrite the whole file, and GetSinavinSorulari reads one exam's question file.
 * Both paths start empty and must be set before these calls. Failures are reported through
 * CommonService.ShowMessage with a code instead of being thrown. OpenExamScreen and
 * ExamQuestionsTmp carry a chosen exam's questions out of the selector window.
 */
using AllaNia.Core.Services;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;

namespace AllaNia.Exam.Models
{
    public static class ExamManager
    {
        /// <summary>
        /// Question file paths are built by plain concatenation with ExamFile, so this folder value
        /// needs its trailing separator.
        /// </summary>
        public static string ExamMainFolder = "";
        public static string ExamDataFile = "";

        public static List<ExamClass> Exams = new List<ExamClass>();

        public static bool OpenExamScreen = false;
        public static List<ExamQuestionInfo> ExamQuestionsTmp = new List<ExamQuestionInfo>();

        public static void LoadExams()
        {
            try
            {
                // The list is reset before the file check, so a missing data file leaves an empty
                // list rather than stale entries.
                Exams = new List<ExamClass>();

                if (!File.Exists(ExamDataFile))
                {
                    return;
                }

                foreach (var snvTxt in File.ReadAllLines(ExamDataFile, Encoding.Default))
                {
                    // ParseSinavString returns null for a line it can't parse; such lines are
                    // skipped.
                    var snv = ParseSinavString(snvTxt);
                    if (snv != null)
                    {
                        Exams.Add(snv);
                    }
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A139");
            }
        }

        public static ExamClass AddExam(string examName, string className)
        {
            try
            {
                if (Exams == null)
                {
                    Exams = new List<ExamClass>();
                }

                // ExamFile is "E" followed by the current time in milliseconds, since there are
                // 10,000 ticks per millisecond; Id starts at 1 for the first exam.
                var examInfo = new ExamClass
                {
                    ExamName = examName,
                    DateTick = DateTime.Now.Ticks,
                    IsActive = true,
                    Class = className,
                    QuestionCount = 0,
                    ExamFile = "E" + DateTime.Now.Ticks / 10000,
                    Id = 1
                };

                if (Exams.Count > 0)
                {
                    // Ids come from the maximum over all stored exams, including deactivated ones,
                    // so a deleted exam's id is not reused. Example: ids 1, 2 and 5 give 6.
                    examInfo.Id = Exams.Select(x => x.Id).Max() + 1;
                }

                Exams.Add(examInfo);

                ExamManager.SaveExam();

                return examInfo;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A141");
                return null;
            }
        }

        public static void DeleteExam(int examId)
        {
            try
            {
                var snvInfo = Exams.FirstOrDefault(x => x.Id == examId);
                if (snvInfo == null)
                {
                    throw new Exception("Sınav kaydına ulaşılamadı");
                }

                // Deletion is a soft delete: the record stays in the list and in the data file
                // with IsActive false, and only its question file is removed.
                snvInfo.IsActive = false;

                var snvQuestionFile = ExamMainFolder + snvInfo.ExamFile;
                if (File.Exists(snvQuestionFile))
                {
                    File.Delete(snvQuestionFile);
                }

                ExamManager.SaveExam();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A142");
            }
        }

        public static void SaveExam()
        {
            try
            {
                // With nothing to store, the data file is removed instead of written empty; a
                // later LoadExams then finds no file and yields an empty list.
                if (Exams == null || Exams.Count == 0)
                {
                    if (!File.Exists(ExamDataFile))
                    {
                        return;
                    }

                    File.Delete(ExamDataFile);
                    return;
                }

                var sinavStrings = new List<string>();

                foreach (var sinav in Exams)
                {
                    sinavStrings.Add(sinav.ToString());
                }

                // The whole file is rewritten with the same encoding LoadExams reads with, so each
                // ExamClass.ToString line round-trips through ParseSinavString.
                File.WriteAllLines(ExamDataFile, sinavStrings.ToArray(), Encoding.Default);
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A140");
            }
        }

        public static List<ExamQuestionInfo> GetSinavinSorulari(ExamClass sinavInfo)
        {
            try
            {
                var sinavfilePath = ExamManager.ExamMainFolder + sinavInfo.ExamFile;

                // Returns null both when the question file is missing and when it has no lines, so
                // callers treat both cases as an exam without questions.
                if (!File.Exists(sinavfilePath))
                {
                    return null;
                }

                var examQInfos = File.ReadAllLines(sinavfilePath, Encoding.Default);

                if (!examQInfos.Any())
                {
                    return null;
                }

                var results = new List<ExamQuestionInfo>();

                foreach (var qInfo in examQInfos)
                {
                    // Each line holds QuestionNoNewTest;QuestionId;width;height;Answer, the order
                    // written by ExamQuestionInfo.ToString. A short or non-numeric line throws,
                    // and the whole read then returns null after the message.
                    var parse = qInfo.Split(';');
                    results.Add(new ExamQuestionInfo
                    {
                        CanDraggable = true,
                        IsUsed = true,
                        QuestionId = int.Parse(parse[1]),
                        QuestionNoNewTest = int.Parse(parse[0]),
                        QuestionPixelHeight = int.Parse(parse[3]),
                        QuestionPixelWidth = int.Parse(parse[2]),
                        Answer = parse[4]
                    });
                }

                return results;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A190");
                return null;
            }
        }

        private static ExamClass ParseSinavString(string text)
        {
            try
            {
                var snv = new ExamClass();
                // A line needs at least ten fields; fewer, or a non-numeric Id, DateTick or
                // QuestionCount, throws, and the catch returns null. IsActive is true only for the
                // exact text "1".
                var parse = text.Split(';');
                snv.Id = int.Parse(parse[0]);
                snv.ExamName = parse[1];
                snv.Class = parse[2];
                snv.DateTick = long.Parse(parse[3]);
                snv.QuestionCount = int.Parse(parse[4]);
                snv.IsActive = parse[5] == "1";

                snv.ExamFile = parse[6];
                snv.Tmp2 = parse[7];
                snv.Tmp3 = parse[8];
                snv.Tmp4 = parse[9];

                return snv;
            }
            catch (Exception)
            {

                return null;
            }

        }

    }

    public class ExamClass
    {
        public int Id;
        public string ExamName;
        public string Class;
        public long DateTick;
        public int QuestionCount;
        public bool IsActive;

        public string ExamFile = "";
        public string Tmp2 = "";
        public string Tmp3 = "";
        public string Tmp4 = "";

        public override string ToString()
        {
            // Semicolons in ExamName become colons so the name cannot add a field. The name is
            // also trimmed and upper-cased, so names written here come back upper case.
            return Id + ";" + ExamName.Replace(';', ':').Trim().ToUpper() + ";" + Class + ";" + DateTick + ";" + QuestionCount + ";" + (IsActive ? "1" : "0") + ";" + ExamFile + ";" +
                   Tmp2 + ";" + Tmp3 + ";" + Tmp4;
        }
    }

    public class ExamQuestionInfo
    {
        public int PageNoReceivedTest;
        public int TestNoReceivedTest;

        public int RandomSortingValue;

        public int TemporaryQuestionNo;

        public int QuestionPixelWidth;
        public int QuestionPixelHeight;
        public int TestPageNo;

        public double PagePositionLeft;
        public double PagePositionTop;

        public double QuestionPageWidth;
        public double QuestionPageHeight;

        public bool IsUsed;
        public bool CanDraggable;
        public int QuestionNoReceivedTest;
        public int QuestionNoNewTest;
        public int QuestionId;
        public string Answer;

        public override string ToString()
        {
            // The field order here is the one GetSinavinSorulari and Selector.GetSinavSorular
            // split by index, so the two must change together.
            return QuestionNoNewTest + ";" + QuestionId + ";" + QuestionPixelWidth + ";" + QuestionPixelHeight + ";" + Answer;
        }
    }

    /// <summary>
    /// Pairs a SelectedQuestion control with a numeric value to order it by.
    /// </summary>
    public class SortSelecetedQuestion
    {
        // ReSharper disable once InconsistentNaming
        public SelectedQuestion QuestionControl;

        // ReSharper disable once InconsistentNaming
        public double OrderValue;
    }
}
