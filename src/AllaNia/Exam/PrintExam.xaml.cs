/*
 * Lays out exam question images in two columns per page and prints them with System.Drawing
 * printing. It can add an upside-down answer strip to each page and a final answer-key page. On
 * load the window fills its text boxes from the exam and gives each question a 73 mm print width
 * with a proportional height. The checkboxes and radio buttons only set fields that are read
 * later. The print button runs the column layout, which stamps each question with a page number
 * and position, then starts a PrintDocument whose PrintPage handler draws one page per call, using
 * _printedPageNo as its cursor.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Resources;
using System.Text;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media;
using AllaNia.Core.Services;
using AllaNia.Exam.Models;
using Brush = System.Drawing.Brush;
using Brushes = System.Drawing.Brushes;
using Color = System.Windows.Media.Color;
using Font = System.Drawing.Font;
using FontStyle = System.Drawing.FontStyle;
using Image = System.Drawing.Image;
using Pen = System.Drawing.Pen;

namespace AllaNia.Exam
{
    public partial class PrintExam
    {
        /// <summary>
        /// Set by the two checkbox pairs below: the first adds the per-page answer strip, the
        /// second adds one extra answer-key page after the last question page.
        /// </summary>
        private bool _showAnswerFooter,
            _printAnswerKey;

        /// <summary>
        /// Minimum vertical gap in millimetres between questions in a column; the radio buttons set
        /// it to 20, 25, 30, 35 or 40.
        /// </summary>
        private int _minQuestionSpaceSetting = 20;

        private string _headerSetting = "";
        /// <summary>
        /// Unprintable margins of the chosen printer in millimetres; they stay zero until a print
        /// dialog has been confirmed once.
        /// </summary>
        private float _printerLeftMargin, _printerTopMargin;
        private string _examDescriptionRows = "";
        private readonly ExamClass _examInfo;
        private List<string> _examInfoRows = new List<string>();
        /// <summary>
        /// _printedPageNo is the page the next PrintPage call will draw; _totalPrintedPage is the
        /// highest TestPageNo the layout assigned, answer-key page excluded.
        /// </summary>
        private int _printedPageNo = 1,
            _totalPrintedPage = 1;

        /// <summary>
        /// Reassigned, not mutated in place, by shuffling and before printing, so its order decides
        /// both layout order and answer-string order.
        /// </summary>
        private List<ExamQuestionInfo> _examQuestions;

        public PrintExam(ExamClass sinavInfo, List<ExamQuestionInfo> sinavSorular)
        {
            try
            {
                // Any failure here, including in InitializeComponent, is reported through a
                // message box with code A166 rather than thrown to the caller.
                InitializeComponent();
                _examInfo = sinavInfo;
                _examQuestions = sinavSorular;
                // Filling the controls waits for Loaded, when the named XAML elements exist.
                Loaded += frmPrintSinav_Loaded;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A166");
            }
        }

        private void frmPrintSinav_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                btnOnizleme.Visibility = Visibility.Collapsed;
                txtSinavAdi.Text = _examInfo.ExamName.ToUpper();
                txtSoruSayisi.Text = _examQuestions.Count.ToString();
                // The header text box defaults to the exam name; at print time its edited,
                // upper-cased text replaces _headerSetting.
                txtUstBilgi.Text = _examInfo.ExamName.ToUpper();
                _headerSetting = _examInfo.ExamName.ToUpper();
                // Resets every question to unused with default size and numbering before any
                // layout runs.
                SetSoruDefaultAyarlar();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A167");
            }
        }

        private void chkSorulariKaristir_Checked(object sender, RoutedEventArgs e)
        {
            SorulariKaristir(true);
        }

        private void chkSorulariKaristir_Unchecked(object sender, RoutedEventArgs e)
        {
            SorulariKaristir(false);
        }

        private void btnKapat2_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void btnKapat_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void rd20_Checked(object sender, RoutedEventArgs e)
        {
            _minQuestionSpaceSetting = 20;
        }

        private void rd25_Checked(object sender, RoutedEventArgs e)
        {
            _minQuestionSpaceSetting = 25;
        }

        private void rd30_Checked(object sender, RoutedEventArgs e)
        {
            _minQuestionSpaceSetting = 30;
        }

        private void rd35_Checked(object sender, RoutedEventArgs e)
        {
            _minQuestionSpaceSetting = 35;
        }

        private void rd40_Checked(object sender, RoutedEventArgs e)
        {
            _minQuestionSpaceSetting = 40;
        }


        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            _showAnswerFooter = true;
        }

        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
        {
            _showAnswerFooter = false;
        }

        private void CheckBox_Unchecked_1(object sender, RoutedEventArgs e)
        {
            _printAnswerKey = false;
        }

        private void CheckBox_Checked_1(object sender, RoutedEventArgs e)
        {
            _printAnswerKey = true;
        }

        private void AnabaslikMouseDown(object sender, MouseButtonEventArgs e)
        {
            // Lets the window be dragged by this element.
            DragMove();
        }

        //Çıktı alma
        private void SetSoruDefaultAyarlar()
        {
            foreach (var item in _examQuestions)
            {
                item.IsUsed = false;
                // Width is fixed at 73 mm and height keeps the image aspect ratio: an 800 by 400
                // pixel question becomes 73 by 36.5 mm.
                item.QuestionPageWidth = 73;
                item.QuestionPageHeight = 73d * item.QuestionPixelHeight / item.QuestionPixelWidth;
                // Display numbers start as the stored test numbers; shuffling or unshuffling later
                // renumbers them 1..n.
                item.TemporaryQuestionNo = item.QuestionNoNewTest;
            }
        }

        private bool SayfaYerlesimHesapla()
        {
            try
            {
                // An empty or null list is reported through the catch block below, and printing
                // stops because this method returns false.
                if (_examQuestions == null || _examQuestions.Count == 0) throw new Exception("Yazdırılacak soru yok.");
                // Clears placements from any earlier print so every question is laid out again.
                foreach (var soru in _examQuestions) soru.IsUsed = false;

                var sayfaNo = 1;
                var sutunNo = 1;

                // Each call fills one column from the unused questions and returns false once none
                // are left. The first counter cycles 1, 2 and goes into the callee's column
                // parameter. The second counter rises after both columns and goes into its page
                // parameter, so the order is page 1 column 1, page 1 column 2, page 2 column 1,
                // and so on.
                while (SutunSorularHesapla(sayfaNo, sutunNo))
                {
                    sayfaNo++;
                    // Both columns of the current page are done, so the column counter returns to
                    // 1 and the page counter advances.
                    if (sayfaNo == 3)
                    {
                        sayfaNo = 1;
                        sutunNo++;
                    }
                }

                // The page count is the largest page number stamped by the layout, so every
                // question must have been placed by this point.
                _totalPrintedPage = _examQuestions.Select(x => x.TestPageNo).Max();
                return true;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A168");
                return false;
            }
        }

        /// <summary>
        /// Takes unused questions in list order until the next one would not fit in the column
        /// height, then spreads them vertically so the column fills its full height, and stamps
        /// each with position, page and IsUsed.
        /// </summary>
        private bool SutunSorularHesapla(int sutunNo, int sayfaNo)
        {
            try
            {
                var kalanSorular = _examQuestions.Where(x => x.IsUsed == false);
                // The Where result is a lazy query, so it is materialised here before the
                // placement loop changes IsUsed.
                ExamQuestionInfo[] examQuestionInfos = kalanSorular as ExamQuestionInfo[] ??
                                                       kalanSorular.ToArray();
                if (!examQuestionInfos.Any()) return false;

                var sutundakiSorular = new List<ExamQuestionInfo>();
                // Starts at minus one gap so the first question adds no leading space; the column
                // is 239 mm tall, and on page 1 the top 25 mm are reserved for the student fields.
                double yukseklik = -_minQuestionSpaceSetting;
                var maxYukseklik = 239;
                if (sayfaNo == 1)
                {
                    yukseklik += 25;
                    maxYukseklik -= 25;
                }

                foreach (var kalanSoru in examQuestionInfos)
                {
                    // The first question is always taken even if it is too tall. Example with gap
                    // 20 on a later page: heights 100 and 90 give 100 then 210, while a third of
                    // 50 would reach 280, which is 239 or more, so the column holds two.
                    if (sutundakiSorular.Count > 0 &&
                        yukseklik + _minQuestionSpaceSetting + kalanSoru.QuestionPageHeight >= maxYukseklik) break;
                    sutundakiSorular.Add(kalanSoru);
                    yukseklik += _minQuestionSpaceSetting + kalanSoru.QuestionPageHeight;
                }

                // A single question taller than the column is still placed alone at the column
                // top, so no remaining question is left unplaced.
                if (sutundakiSorular.Count == 0) return false;

                // One question is pinned to the column top without spreading, which also avoids
                // dividing by zero in the spacing formula below.
                if (sutundakiSorular.Count == 1)
                {
                    var soru =
                        _examQuestions.FirstOrDefault(x => x.QuestionId == sutundakiSorular[0].QuestionId);
                    if (soru == null) return true;
                    soru.PagePositionLeft = 18 - _printerLeftMargin;
                    // The second column is shifted by the 73 mm question width plus 25 mm, which
                    // places it to the right of the divider drawn at 103 mm.
                    if (sutunNo == 2) soru.PagePositionLeft += soru.QuestionPageWidth + 12 + 10 + 3;
                    soru.PagePositionTop = 33;
                    if (sayfaNo == 1) soru.PagePositionTop += 25;
                    soru.IsUsed = true;
                    soru.TestPageNo = sayfaNo;
                    return true;
                }

                var toplamYukseklik = sutundakiSorular.Select(x => x.QuestionPageHeight).Sum();
                // The leftover height is shared equally between the gaps. Continuing the example,
                // (239 - 190) / 1 gives 49 mm, so the tops land at 33 and 33 + 49 + 100 = 182.
                var fark = (maxYukseklik - toplamYukseklik) / (sutundakiSorular.Count - 1);

                double solUst = 33;
                if (sayfaNo == 1)
                    solUst += 25;
                // Each column question is resolved back to the first list entry with the same
                // QuestionId, and entries not found are skipped.
                foreach (var soru in sutundakiSorular.Select(soru => soru)
                    .Select(soru => soru)
                    .Select(soru => soru)
                    .Select(
                        soru =>
                            _examQuestions.FirstOrDefault(
                                x => x.QuestionId == soru.QuestionId))
                    .Where(soru => soru != null))
                {
                    soru.PagePositionLeft = 18 - _printerLeftMargin;
                    if (sutunNo == 2) soru.PagePositionLeft += soru.QuestionPageWidth + 12 + 10 + 3;
                    soru.PagePositionTop = solUst;
                    // The next top is this question's bottom plus the shared gap.
                    solUst += fark + soru.QuestionPageHeight;
                    soru.IsUsed = true;
                    soru.TestPageNo = sayfaNo;
                }

                return true;
            }
            catch (Exception ex)
            {
                // A failure here returns false, which ends the layout loop with the remaining
                // questions left unplaced.
                CommonService.ShowMessage(ex.Message, "", "A174");
                return false;
            }
        }

        /// <summary>
        /// Reorders the list randomly or back to QuestionNoNewTest order, then renumbers
        /// TemporaryQuestionNo 1..n in the new order, so printed numbers always run consecutively.
        /// </summary>
        private void SorulariKaristir(bool karistir)
        {
            try
            {
                if (karistir)
                {
                    var rnd = new Random();
                    foreach (var soru in _examQuestions)
                    {
                        // Keys run from 0 to 999999; OrderBy is stable, so questions that draw
                        // equal keys keep their previous relative order.
                        soru.RandomSortingValue = rnd.Next(0, 1000000);
                    }

                    _examQuestions =
                        _examQuestions.OrderBy(x => x.RandomSortingValue)
                            .ToList();
                }
                else
                    _examQuestions =
                        _examQuestions.OrderBy(x => x.QuestionNoNewTest)
                            .ToList();

                var soruNo = 0;
                foreach (var soru in _examQuestions)
                {
                    soru.TemporaryQuestionNo = ++soruNo;
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A173");
            }
        }

        //Çıktı alma
        private void btnYazdir_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                // Layout runs here, before the chosen printer's margins are read below, so
                // positions use whatever _printerLeftMargin holds at this moment.
                if (!SayfaYerlesimHesapla()) return;
                // Resets the page cursor so each print job starts at page 1.
                _printedPageNo = 1;
                _headerSetting = txtUstBilgi.Text.Trim().ToUpper();
                // Sorting by display number puts questions on the same page and the answer strings
                // in numeric order.
                _examQuestions = _examQuestions.OrderBy(x => x.TemporaryQuestionNo).ToList();
                _examInfoRows = new List<string>
                {
                    txtData1.Text.Trim().ToUpper(),
                    txtData2.Text.Trim().ToUpper(),
                    txtData3.Text.Trim().ToUpper(),
                    txtData4.Text.Trim().ToUpper()
                };
                _examDescriptionRows = txtAciklama1.Text.Trim();
                // The window is hidden while the dialog is open, and the finally block shows it
                // again whether printing succeeds, is cancelled or fails.
                Visibility = Visibility.Hidden;
                var pDialog = new System.Windows.Forms.PrintDialog();
                if (pDialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
                {
                    var pageSettings = pDialog.PrinterSettings.DefaultPageSettings;
                    // Forces portrait, since all coordinates assume an A4-style portrait page in
                    // millimetres.
                    if (pageSettings.Landscape) pageSettings.Landscape = false;

                    // PrintableArea is in hundredths of an inch, and 1 mm is about 3.937
                    // hundredths, so this converts the offset to millimetres.
                    _printerLeftMargin = pageSettings.PrintableArea.Left / 3.937f;
                    _printerTopMargin = pageSettings.PrintableArea.Top / 3.937f;

                    var printDoc = new PrintDocument();
                    printDoc.PrinterSettings = pDialog.PrinterSettings;
                    printDoc.DefaultPageSettings = pageSettings;
                    printDoc.PrintPage += printDocument_PrintPage;
                    printDoc.Print();
                }
            }
            catch (Exception ex)
            {
                Visibility = Visibility.Visible;
                CommonService.ShowMessage(ex.Message, "", "A172");
            }
            finally
            {
                Visibility = Visibility.Visible;
            }
        }

        private void printDocument_PrintPage(object sender, PrintPageEventArgs e)
        {
            try
            {
                e.Graphics.PageUnit = GraphicsUnit.Millimeter;
                // Called once per page by the print system. Pages below the total set
                // HasMorePages. The last question page asks for one more page only when the answer
                // key is on. The call after that draws the key and leaves HasMorePages false, so
                // three question pages plus a key make four calls.
                if (_printedPageNo < _totalPrintedPage)
                {
                    //Bütün sayfaları sırayla printer'a yaz
                    SayfadakiSorulariYazdir(_printedPageNo, e);
                    _printedPageNo++;
                    e.HasMorePages = true;
                }
                else if (_printedPageNo == _totalPrintedPage)
                {
                    SayfadakiSorulariYazdir(_printedPageNo, e);
                    _printedPageNo++;
                    // Returning with HasMorePages unset ends the job after the last question page.
                    if (!_printAnswerKey) return;

                    e.HasMorePages = true;
                }
                else if (_printedPageNo > _totalPrintedPage)
                {
                    CevapAnahtariSayfasiYazdir(e);
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A181");
            }
        }

        /// <summary>
        /// Draws one question page: the student block on page 1, each question placed on this page,
        /// the top, bottom and column-divider rules, the page counter, the repeated header on later
        /// pages, and the optional answer strip.
        /// </summary>
        private void SayfadakiSorulariYazdir(int sayfaNo, PrintPageEventArgs e)
        {
            try
            {
                var sayfadakiSorular =
                    _examQuestions.Where(x => x.TestPageNo == sayfaNo);

                if (sayfaNo == 1)
                {
                    IlkSayfaUstBilgileriYazdir(e);
                }

                foreach (var soru in sayfadakiSorular)
                {
                    SoruYazdir(soru, e);
                }

                var pen = new Pen(Brushes.Black, 0.2f);
                float xFirst = 103 - _printerLeftMargin;
                // The vertical divider runs from 27 mm (52 on page 1, below the student block) to
                // 275 mm. The horizontal rules span 10 to 200 mm, minus the printer's margins.
                float yFirst = 27 - _printerTopMargin, ySecond = 275 - _printerTopMargin, altXFirst = 10 - _printerLeftMargin;
                float altXSecond = 200 - _printerLeftMargin;
                if (sayfaNo == 1)
                {
                    yFirst += 25;
                    e.Graphics.DrawLine(pen, altXFirst, 23 - _printerTopMargin + 25 + 2, altXSecond,
                        23 - _printerTopMargin + 25 + 2);
                }
                else
                {
                    e.Graphics.DrawLine(pen, altXFirst, 23 - _printerTopMargin, altXSecond, 23 - _printerTopMargin);
                }

                e.Graphics.DrawLine(pen, xFirst, yFirst, xFirst, ySecond);
                e.Graphics.DrawLine(pen, altXFirst, 278 - _printerTopMargin, altXSecond, 278 - _printerTopMargin);

                var totalNumberOfPages = _totalPrintedPage;
                // The counter includes the answer-key page when it will be printed, matching the
                // number shown on that page.
                if (_printAnswerKey) totalNumberOfPages++;
                var pageOrder = new RectangleF(altXFirst + 2, 278 - _printerTopMargin + 2,
                    32, 10);
                e.Graphics.DrawString($@"Sayfa {sayfaNo}/{totalNumberOfPages}", new Font("Minion Pro", 10),
                    Brushes.Gray,
                    pageOrder, new StringFormat { Alignment = StringAlignment.Near, LineAlignment = StringAlignment.Near });


                if (sayfaNo != 1)
                {
                    // On later pages the header is centred in a 10 mm band that ends at the top
                    // rule and sits bottom-aligned against it.
                    var kalanBilgiler = new RectangleF(altXFirst, 23 - _printerTopMargin - 11, altXSecond - altXFirst, 10);
                    e.Graphics.DrawString(_headerSetting, new Font("arial tur", 9),
                        Brushes.Black, kalanBilgiler,
                        new StringFormat
                        {
                            Alignment = StringAlignment.Center,
                            LineAlignment = StringAlignment.Far
                        });
                }

                if (_showAnswerFooter)
                {
                    SayfaAltinaCevaplariYaz(sayfaNo, e);
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A171");
            }
        }

        /// <summary>
        /// Writes the four name, class and number labels on rows 6 mm apart starting at 21 mm, then
        /// the bold info-field texts centred on the same rows, then the exam description
        /// bottom-right-aligned in a 53 by 21.2 mm box at the right.
        /// </summary>
        private void IlkSayfaUstBilgileriYazdir(PrintPageEventArgs e)
        {
            try
            {
                var info = new[]
                {
                    "Adı:",
                    "Soyadı:",
                    "Sınıfı:",
                    "Numarası:"
                };
                float fark = 5.3f;
                float x = 10 - _printerLeftMargin;
                for (var i = 0; i < info.Length; i++)
                {
                    var boxInfo = new RectangleF(x, 23 + (6 * i) - 2, 90, fark);
                    e.Graphics.DrawString(info[i], new Font("arial tur", 9),
                        Brushes.Black, boxInfo,
                        new StringFormat
                        {
                            Alignment = StringAlignment.Near,
                            LineAlignment = StringAlignment.Near
                        });
                }

                float x2 = 10 - _printerLeftMargin;
                // Only as many rows as _examInfoRows holds are drawn; the print handler always
                // supplies four.
                for (var i = 0; i < _examInfoRows.Count; i++)
                {
                    var boxInfo = new RectangleF(x2, 23 + (6 * i) - 2, 190, fark);
                    e.Graphics.DrawString(_examInfoRows[i], new Font("arial tur", 9, System.Drawing.FontStyle.Bold),
                        Brushes.Black, boxInfo,
                        new StringFormat
                        {
                            Alignment = StringAlignment.Center,
                            LineAlignment = StringAlignment.Near
                        });
                }

                //Sınav Açıklama alanı
                var sinavAciklama = new RectangleF(147 - _printerLeftMargin, 21, 53,
                    fark * 4);
                e.Graphics.DrawString(_examDescriptionRows, new Font("arial tur", 8),
                    Brushes.DimGray, sinavAciklama,
                    new StringFormat
                    {
                        Alignment = StringAlignment.Far,
                        LineAlignment = StringAlignment.Far,
                        Trimming = StringTrimming.Word
                    });
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A244");
            }
        }

        /// <summary>
        /// Writes "number.answer" for each question on this page as one line, rotated 180 degrees,
        /// along the bottom edge of the page.
        /// </summary>
        private void SayfaAltinaCevaplariYaz(int sayfaNo, PrintPageEventArgs e)
        {
            try
            {
                var sayfadakiSorular =
                    _examQuestions.Where(x => x.TestPageNo == sayfaNo);
                var questionInfos = sayfadakiSorular as ExamQuestionInfo[] ??
                                    sayfadakiSorular.ToArray();
                // Pages with no questions get no strip.
                if (!questionInfos.Any()) return;

                StringBuilder cevaplar = new StringBuilder();
                foreach (var soru in questionInfos)
                {
                    cevaplar.Append(soru.TemporaryQuestionNo + "." + soru.Answer + "   ");
                }

                var rengi = Brushes.DimGray;
                var fontu = new Font("arial tur", 7);
                float solKenar = 10 - _printerLeftMargin;
                float sagKenar = 200 - _printerLeftMargin;
                // The rectangle uses negative coordinates because the 180-degree flip in
                // TersMetinYaz maps (x, y) to (-x, -y), so the text lands between 273 and 282 mm
                // from the top and spans the 10 to 200 mm width.
                var bolge = new RectangleF(-sagKenar, -282, sagKenar - solKenar, 9);

                var sf = new StringFormat { Alignment = StringAlignment.Near, LineAlignment = StringAlignment.Near };
                TersMetinYaz(cevaplar.ToString(), e, fontu, rengi, bolge, sf);
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A179");
            }
        }

        /// <summary>
        /// Draws the answer-key page: the header plus " CEVAP ANAHTARI" with a rule under it, then
        /// all answers in display order wrapped in a 170 by 200 mm box, and a page counter of n+1
        /// of n+1.
        /// </summary>
        private void CevapAnahtariSayfasiYazdir(PrintPageEventArgs e)
        {
            try
            {
                var fontBaslik = new Font("arial tur", 11, System.Drawing.FontStyle.Bold);
                var font = new Font("arial tur", 10);
                var pen = new Pen(Brushes.Black, 0.2f);
                var brush = Brushes.Black;
                float xFirst = 20 - _printerLeftMargin;
                float xSecond = 190 - _printerLeftMargin;
                float yPos = 20 - _printerTopMargin;
                float fark = xSecond - xFirst;

                var bolgeBaslik = new RectangleF(xFirst, yPos, fark, 10);
                // Trim drops the leading space when the header text is empty.
                e.Graphics.DrawString((_headerSetting + " CEVAP ANAHTARI").Trim(), fontBaslik, brush, bolgeBaslik);
                e.Graphics.DrawLine(pen, xFirst, yPos + 6, xSecond, yPos + 6);

                var cevaplarBolge = new RectangleF(xFirst, yPos + 10, fark, 200);
                StringBuilder cevaplar = new StringBuilder();
                foreach (var soru in _examQuestions)
                {
                    cevaplar.Append(soru.TemporaryQuestionNo + "." + soru.Answer + "    ");
                }

                var stringFormat = new StringFormat
                {
                    Alignment = StringAlignment.Near,
                    LineAlignment = StringAlignment.Near,
                    Trimming = StringTrimming.Word
                };
                // Word trimming cuts text that overflows the 200 mm box at a word boundary.
                e.Graphics.DrawString(cevaplar.ToString(), font, brush, cevaplarBolge, stringFormat);

                var pageOrder = new RectangleF(xFirst, 278 - _printerTopMargin + 2, 32, 10);
                e.Graphics.DrawString($@"Sayfa {_totalPrintedPage + 1}/{_totalPrintedPage + 1}", new Font("Minion Pro", 10),
                    Brushes.Gray,
                    pageOrder, new StringFormat { Alignment = StringAlignment.Near, LineAlignment = StringAlignment.Near });
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A180");
            }
        }

        /// <summary>
        /// Draws text rotated 180 degrees about the page origin. The graphics state is saved and
        /// restored around the flip so later drawing on the page keeps its normal orientation.
        /// </summary>
        private void TersMetinYaz(string metin, PrintPageEventArgs e, Font font, Brush renk, RectangleF bolge,
            StringFormat stringFormat = null)
        {
            // Page units are set to millimetres so the caller's rectangle is read in the same
            // units as the rest of the page.
            e.Graphics.PageUnit = GraphicsUnit.Millimeter;
            var state = e.Graphics.Save();
            e.Graphics.ResetTransform();
            e.Graphics.ScaleTransform(-1, -1);
            e.Graphics.DrawString(metin, font, renk, bolge, stringFormat);
            e.Graphics.Restore(state);
        }

        private void SoruYazdir(ExamQuestionInfo soruInfo, PrintPageEventArgs e)
        {
            try
            {
                // The image bytes come from the named resource set in this assembly, keyed by
                // QuestionId plus ".jpg", and a missing entry is reported as an error.
                var examImage =
                    new ResourceManager(CommonService.Resources.QuizImagesResource,
                        Assembly.GetExecutingAssembly()).GetObject(
                            soruInfo.QuestionId + ".jpg") as byte[];
                if (examImage == null) throw new Exception("Soru resmi yok\n" + soruInfo.QuestionId + ".jpg");
                // The bytes pass through CommonService.Encrypt before being decoded as an image;
                // the result must be valid image data or FromStream throws.
                var imageEncrypted = CommonService.Encrypt(examImage);

                // The stored top is shifted by the printer's top margin.
                var yukseklik = (float)soruInfo.PagePositionTop - _printerTopMargin;

                using (var stream = new MemoryStream(imageEncrypted))
                {
                    var image = Image.FromStream(stream);
                    var bounds3 = new RectangleF(
                        (float)soruInfo.PagePositionLeft - _printerLeftMargin, yukseklik,
                        (float)soruInfo.QuestionPageWidth, (float)soruInfo.QuestionPageHeight);

                    e.Graphics.DrawImage(image, bounds3);
                }

                // The question number goes in a 10 mm box whose right edge stops 3 mm left of the
                // image, right-aligned so numbers of any length end at the same point.
                var bounds4 = new RectangleF(
                    (float)(soruInfo.PagePositionLeft - _printerLeftMargin - 3 - 10), yukseklik, 10, 10);
                e.Graphics.DrawString((soruInfo.TemporaryQuestionNo) + ".",
                    new Font("arial tur", 10, System.Drawing.FontStyle.Bold),
                    Brushes.Black, bounds4,
                    new StringFormat
                    {
                        Alignment = StringAlignment.Far,
                        LineAlignment = StringAlignment.Near
                    });
            }
            catch (Exception ex)
            {
                // A failure on one question is reported and the page continues with the remaining
                // questions.
                CommonService.ShowMessage(ex.Message, "", "A170");
            }
        }

        #region "Mouse Events"

        /// <summary>
        /// Hover highlight for the icon Path elements, restored by IkonLeave.
        /// </summary>
        private void IkonEnter(object sender, MouseEventArgs e)
        {
            ((System.Windows.Shapes.Path)sender).Fill = new SolidColorBrush(Color.FromRgb(255, 200, 100));
        }

        private void IkonLeave(object sender, MouseEventArgs e)
        {
            ((System.Windows.Shapes.Path)sender).Fill = new SolidColorBrush(Color.FromRgb(238, 238, 238));
        }

        private void IkonDown(object sender, MouseButtonEventArgs e)
        {
            // Marks the routed event handled so it stops bubbling to ancestor elements before the
            // modal ExamDescription window opens.
            e.Handled = true;
            var tanimlar = new ExamDescription();
            tanimlar.ShowDialog();
        }

        private void IkonDown2(object sender, MouseButtonEventArgs e)
        {
            e.Handled = true;
            // Explains that the header text is shown at the top of every page except the first.
            CommonService.ShowMessage(
                "İlk sayfa hariç her sayfanın üstünde gösterilecek bilgidir.", "", "");
        }

        private void BrdBaslikLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
        }

        #endregion
    }
}
