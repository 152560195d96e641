/*
 * Lists the active exams in a stack of ExamRow items and lets the user select one, then create,
 * delete, edit, print or open it. Loading refreshes ExamManager from disk before the rows are
 * built, and clicking a row makes it the single selected row that the buttons act on. Create and
 * edit both lead to an ExamQuestionFilter window, print leads to a PrintExam window, and open
 * hands the exam's questions back through ExamManager's static fields; each of these closes this
 * window first. Errors surface as messages with a code instead of propagating.
 */
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using AllaNia.Exam.Models;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace AllaNia.Exam
{
    public partial class Selector : Window
    {
        //aktif sınav
        private ExamRow _selectedExamRow;

        //kitabın tüm soruları
        private readonly List<AllaNia.Core.Models.Question> _bookQuestions;

        private readonly string _className;

        /// <summary>
        /// Rows turn orange-red under the mouse, blue while selected and transparent otherwise;
        /// MouseLeave restores whichever of the last two applies.
        /// </summary>
        private readonly SolidColorBrush _renkMouseEnter = new SolidColorBrush(Colors.OrangeRed);
        private readonly SolidColorBrush _renkMouseLeave = new SolidColorBrush(Colors.Transparent);
        private readonly SolidColorBrush _renkSelectedItem = new SolidColorBrush(Color.FromRgb(24, 124, 242));

        public Selector(List<AllaNia.Core.Models.Question> bookQuestions, string className)
        {
            InitializeComponent();

            _bookQuestions = bookQuestions;
            _className = className;

            Loaded += frmSelector_Loaded;
        }

        private void frmSelector_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                ExamManager.LoadExams();

                ShowExamList();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A144");
            }
        }

        private void btnKapat_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void AnabaslikMouseDown(object sender, MouseButtonEventArgs e)
        {
            DragMove();
        }

        private string SinavAdiOner()
        {
            string yeniSinavIsim;

            // With no exams at all the suggestion is the mixed-case "Sınav-1". Otherwise it is the
            // first "SINAV-n" not already used by any stored exam, active or not and in any class,
            // compared case-sensitively. Example: with SINAV-1 and SINAV-2 stored, the loop stops
            // at SINAV-3.
            if (ExamManager.Exams == null || !ExamManager.Exams.Any())
            {
                return "Sınav-1";
            }

            var i = 0;
            bool started = true;
            do
            {
                yeniSinavIsim = "SINAV-" + ++i;
                var tmpExists = ExamManager.Exams.FirstOrDefault(x => x.ExamName == yeniSinavIsim) != null;
                if (tmpExists == false)
                {
                    started = false;
                }
            } while (started);

            return yeniSinavIsim;
        }

        private void btnYeniSinav_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                var ib = new InputBox("SINAVINIZA BİR AD VERİN") { txtMetin = { Text = SinavAdiOner() } };
                var r = ib.ShowDialog();
                // ShowDialog returns a nullable bool, so a cancelled or closed box (false or null)
                // stops here.
                if (true != r)
                    return;

                var snvAd = ib.Text.ToUpper();

                // Only active exams of this window's class count as duplicates, so the same name
                // may exist in another class or on a deleted exam.
                if (ExamManager.Exams.FirstOrDefault(x => x.IsActive && x.ExamName == snvAd && x.Class == _className) != null)
                {
                    throw new Exception("Bu isimde bir sınav zaten var!");
                }

                // AddExam saves the new exam to disk before the filter window opens on it.
                SinavAc(ExamManager.AddExam(snvAd, _className));
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A143");
            }
        }

        private void ListeyeSatirEkle(ExamClass sinavInfo)
        {
            if (sinavInfo == null)
            {
                return;
            }

            var snvSatir = new ExamRow
            {
                Exam = sinavInfo
            };

            // Each row gets its own hover and click handlers; the selection is kept in
            // _selectedExamRow rather than in the row.
            snvSatir.MouseLeave += snvSatir_MouseLeave;
            snvSatir.MouseEnter += snvSatir_MouseEnter;
            snvSatir.MouseDown += snvSatir_MouseDown;

            stackSinavlar.Children.Add(snvSatir);
        }

        private void snvSatir_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // The previous selection's highlight is cleared before the new row is marked, so only
            // one row shows as selected.
            if (_selectedExamRow != null)
            {
                _selectedExamRow.Background = _renkMouseLeave;
            }
            _selectedExamRow = sender as ExamRow;

            if (_selectedExamRow != null)
            {
                _selectedExamRow.Background = _renkSelectedItem;
            }
        }

        /// <summary>
        /// The hover colour is applied even to the selected row; MouseLeave puts the selection
        /// colour back.
        /// </summary>
        private void snvSatir_MouseEnter(object sender, MouseEventArgs e)
        {
            ((ExamRow)sender).Background = _renkMouseEnter;
        }

        private void snvSatir_MouseLeave(object sender, MouseEventArgs e)
        {
            if (!(sender is ExamRow current))
            {
                return;
            }

            if (Equals(current, _selectedExamRow))
            {
                current.Background = _renkSelectedItem;
            }
            else
            {
                current.Background = _renkMouseLeave;
            }
        }

        private void ShowExamList()
        {
            if (ExamManager.Exams == null)
            {
                return;
            }

            foreach (var snvInfo in ExamManager.Exams)
            {
                // Deleted exams stay in the file with IsActive false and are skipped here.
                if (snvInfo.IsActive)
                {
                    ListeyeSatirEkle(snvInfo);
                }
            }
        }

        private void btnSil_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                // Does nothing without a selection, whereas print and edit show a message in the
                // same case.
                if (stackSinavlar.Children.Count == 0 || _selectedExamRow == null)
                {
                    return;
                }

                var examInfo = _selectedExamRow.Exam;

                if (CommonService.ShowMessage("Sınav silinecek, devam edilsin mi?", "Onay", MessageBoxButton.YesNo, MessageBoxImage.Question) != MessageBoxResult.Yes)
                {
                    return;
                }

                // DeleteExam deactivates the record, removes its question file and rewrites the
                // data file. The row is then removed and the selection cleared, so the other
                // buttons see no selection.
                ExamManager.DeleteExam(examInfo.Id);

                stackSinavlar.Children.Remove(_selectedExamRow);
                _selectedExamRow = null;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A146");
            }
        }

        private void SinavAc(ExamClass sinavInfo)
        {
            try
            {
                // The next window is built before this one closes, so a failure in its constructor
                // leaves the selector open with the error shown. ShowDialog then blocks until the
                // filter window closes.
                var answerKeysWindow = new ExamQuestionFilter(sinavInfo, _bookQuestions, _className);
                Close();
                answerKeysWindow.ShowDialog();

            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A183");
            }
        }

        private void btnSinavAc_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                if (_selectedExamRow == null)
                {
                    throw new Exception("Sınav seçiniz.");
                }

                var soruInfolar = ExamManager.GetSinavinSorulari(_selectedExamRow.Exam);

                // Null covers a missing or empty question file and a parse failure, which
                // ExamManager has already reported.
                if (soruInfolar == null)
                {
                    throw new Exception("Bu sınav için soru seçilmemiş.");
                }

                // The flag and the question list are left in ExamManager's static fields as this
                // window's result instead of being returned.
                ExamManager.OpenExamScreen = true;
                ExamManager.ExamQuestionsTmp = soruInfolar;
                Close();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A192");
            }
        }

        private void btnPrint_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                if (stackSinavlar.Children.Count == 0 || _selectedExamRow == null)
                {
                    throw new Exception("Sınav seçiniz.");
                }

                // Reads the question file in the same line format as
                // ExamManager.GetSinavinSorulari, but reports failures under its own code.
                var qInfoList = GetSinavSorular(_selectedExamRow.Exam);

                if (qInfoList == null || !qInfoList.Any())
                {
                    throw new Exception("Yazdırılacak soru yok.");
                }

                // PrintExam receives the exam and its parsed questions; the selector closes before
                // the print window is shown modally.
                var sinavYazdir = new PrintExam(_selectedExamRow.Exam, qInfoList);
                Close();
                sinavYazdir.ShowDialog();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A185");
            }
        }

        /// <summary>
        /// Each line is QuestionNoNewTest;QuestionId;width;height;Answer. Returns null for a
        /// missing or empty file, and also, after a message, for any line that fails to parse.
        /// </summary>
        private List<ExamQuestionInfo> GetSinavSorular(ExamClass sinavInfo)
        {
            try
            {
                var sinavfilePath = ExamManager.ExamMainFolder + sinavInfo.ExamFile;

                if (!File.Exists(sinavfilePath))
                {
                    return null;
                }

                var examQInfos = File.ReadAllLines(sinavfilePath, System.Text.Encoding.Default);

                if (!examQInfos.Any())
                {
                    return null;
                }

                var results = new List<ExamQuestionInfo>();

                foreach (var qInfo in examQInfos)
                {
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
                CommonService.ShowMessage(ex.Message, "", "A186");
                return null;
            }
        }

        private void btnDuzenle_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                if (stackSinavlar.Children.Count == 0 || _selectedExamRow == null)
                {
                    throw new Exception("Sınav seçiniz.");
                }

                // Editing takes the same path as a new exam, opening the filter window on the
                // existing record.
                SinavAc(_selectedExamRow.Exam);
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A148");
            }
        }
    }
}
