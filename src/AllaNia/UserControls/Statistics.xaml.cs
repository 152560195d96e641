/*
 * Shows a result screen after a test or an activity: a title, three bars and counts for correct,
 * wrong and blank answers, a score, and a per-item detail list. Each of the four constructors
 * records the kind of result and its data. All drawing waits for the Loaded handler, which
 * switches on that kind to pick the title, the totals passed to GrafikleriCiz, and either the test
 * answer keys or the detail list built by DogruEslestirmeleriGoster. Clicking the surface or the
 * close button raises StatisticsClosed with this control and leaves closing to the subscriber.
 * Errors are caught and shown as messages with a code.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Extensions;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls;

public partial class Statistics
{
    private bool _testStatistic = true;

    /// <summary>
    /// Write-only. The Loaded handler writes the same text block again through BaslikGoster, so a
    /// title set before loading is replaced.
    /// </summary>
    public string Title { set => txtBaslik.Text = value; }

    public event CloseObjectEventDelegate StatisticsClosed;

    /// <summary>
    /// Selects which data field the Loaded handler reads and which layout DogruEslestirmeleriGoster
    /// builds. Only one of the data fields matching the chosen kind is set by each constructor.
    /// </summary>
    enum StatisticType
    {
        Test,
        Combine,
        TrueFalse,
        GapFilling
    }

    private readonly StatisticType _statisticType;
    private readonly List<Question> _questions;
    private DateTime _uploadDate;
    private readonly MatchEvents _activityData;
    private readonly int _activityTrueCount;
    private readonly int _activityWrongCount;
    /// <summary>
    /// Number of answers marked hidden. These are the blanks the user had to fill, and this count,
    /// not the total answer count, is the question total for gap filling.
    /// </summary>
    private readonly int _gapFillinBlankCount;
    private readonly TrueFalse _activityTrueFalseData;
    private readonly GapFilling _activityGapFillingData;

    /// <summary>
    /// The test result form: correctness is computed later from each question's Result, so no
    /// counts are passed in. The time string is shown as given.
    /// </summary>
    public Statistics(List<Question> questions, string time)
    {
        try
        {
            InitializeComponent();
            _statisticType = StatisticType.Test;
            _questions = questions;
            _testStatistic = true;
            txtSure.Text = time;
            Loaded += usrIstatistik_Loaded;
        }
        catch (Exception ex)
        {
            CommonService.ShowMessage(ex.Message, "", "E544");
        }
    }
    /// <summary>
    /// Matching-activity form. The correct and wrong counts come from the caller, and the blank
    /// count is derived at load from the question count.
    /// </summary>
    public Statistics(MatchEvents etkinlikInfo, int dogruSayisi, int yanlisSayisi, string sure)
    {
        try
        {
            InitializeComponent();

            _testStatistic = false;
            txtSure.Text = sure;

            _statisticType = StatisticType.Combine;
            _activityData = etkinlikInfo;
            _activityTrueCount = dogruSayisi;
            _activityWrongCount = yanlisSayisi;

            Loaded += usrIstatistik_Loaded;
        }
        catch (Exception ex)
        {
            CommonService.ShowMessage(ex.Message, "", "E315");
        }
    }
    public Statistics(TrueFalse etkinlikInfo, int dogruSayisi, int yanlisSayisi, string sure)
    {
        try
        {
            InitializeComponent();
            _testStatistic = false;
            txtSure.Text = sure;
            _statisticType = StatisticType.TrueFalse;
            _activityTrueFalseData = etkinlikInfo;
            _activityTrueCount = dogruSayisi;
            _activityWrongCount = yanlisSayisi;

            Loaded += usrIstatistik_Loaded;
        }
        catch (Exception ex)
        {
            CommonService.ShowMessage(ex.Message, "", "E316");
        }
    }
    public Statistics(GapFilling etkinlikInfo, int dogruSayisi, int yanlisSayisi, string sure)
    {
        try
        {
            InitializeComponent();
            _testStatistic = false;
            txtSure.Text = sure;
            _statisticType = StatisticType.GapFilling;
            _activityGapFillingData = etkinlikInfo;
            _activityTrueCount = dogruSayisi;
            _activityWrongCount = yanlisSayisi;

            // Counted once here, because the Loaded handler uses it both as the total and to
            // derive the blank count.
            _gapFillinBlankCount = etkinlikInfo.Answers.Count(x => x.IsHidden);
            Loaded += usrIstatistik_Loaded;
        }
        catch (Exception ex)
        {
            CommonService.ShowMessage(ex.Message, "", "E345");
        }
    }

    private void usrIstatistik_Loaded(object sender, RoutedEventArgs e)
    {
        try
        {
            // Marks the moment the screen was shown.
            _uploadDate = DateTime.Now;
            AppSettingsModel.SetBg(brdCerceve);

            switch (_statisticType)
            {
                case StatisticType.Test:
                    // An empty test is rejected before indexing _questions[0] for the title, and
                    // the message is shown with code E279.
                    if (_questions == null || _questions.Count == 0)
                        throw new Exception("Soru sayısı 0");
                    BaslikGoster(string.Format("Test {0} - {1}", _questions[0].TestNo, _questions[0].Subject));

                    {
                        var toplamSoruSayisi = _questions.Count;
                        var dogruSayisi = _questions.Count(x => x.Result == AnswerResult.True);
                        var yanlisSayisi = _questions.Count(x => x.Result == AnswerResult.False);
                        // Questions whose Result is neither True nor False count as blank, e.g. 10
                        // questions with 7 right and 2 wrong give 1 blank.
                        var bosSayisi = (toplamSoruSayisi - dogruSayisi - yanlisSayisi);
                        GrafikleriCiz(toplamSoruSayisi, dogruSayisi, yanlisSayisi, bosSayisi);
                    }

                    IsaretlemeleriGoster();
                    break;
                case StatisticType.Combine:
                    BaslikGoster("Etkinlik Sonucu");

                    GrafikleriCiz(_activityData.Questions.Count, _activityTrueCount, _activityWrongCount,
                        _activityData.Questions.Count - _activityTrueCount - _activityWrongCount);
                    DogruEslestirmeleriGoster();
                    break;
                case StatisticType.TrueFalse:
                    BaslikGoster("Doğru-Yanlış Etkinlik Sonucu");

                    GrafikleriCiz(_activityTrueFalseData.Answers.Count, _activityTrueCount, _activityWrongCount,
                        _activityTrueFalseData.Answers.Count - _activityTrueCount - _activityWrongCount);
                    DogruEslestirmeleriGoster();
                    break;
                case StatisticType.GapFilling:
                    BaslikGoster("Boşluk Doldurma Etkinlik Sonucu");

                    // For gap filling, the blanks are hidden answers the caller counted as neither
                    // right nor wrong, e.g. 6 hidden, 4 right and 1 wrong give 1 blank.
                    GrafikleriCiz(_gapFillinBlankCount, _activityTrueCount, _activityWrongCount,
                        _gapFillinBlankCount - _activityTrueCount - _activityWrongCount);
                    DogruEslestirmeleriGoster();
                    break;
            }
        }
        catch (Exception ex)
        {
            CommonService.ShowMessage(ex.Message, "", "E279");
        }
    }

    /// <summary>
    /// Fills stackSecenekler with the correct solution for the activity kinds. Matching shows each
    /// question above its matched answer. True/false shows each statement above its true answer.
    /// Gap filling shows each sentence row with the blanks coloured. The Test kind is handled by
    /// IsaretlemeleriGoster instead.
    /// </summary>
    private void DogruEslestirmeleriGoster()
    {
        stackSecenekler.HorizontalAlignment = HorizontalAlignment.Center;

        if (_statisticType == StatisticType.Combine)
        {
            foreach (var soru in _activityData.Questions)
            {
                var txt = new TextBlock
                {
                    FontFamily = new FontFamily("calibri"),
                    FontSize = 20,
                    TextWrapping = TextWrapping.Wrap,
                    Width = 160,
                    TextAlignment = TextAlignment.Center,
                    HorizontalAlignment = HorizontalAlignment.Center,
                    Text = soru.Text
                };
                stackSecenekler.Children.Add(txt);

                var arrowDown = new DownArrow
                {
                    Width = 32,
                    Height = 32,
                    Margin = new Thickness(0, 10, 0, 0),
                    HorizontalAlignment = HorizontalAlignment.Center
                };
                stackSecenekler.Children.Add(arrowDown);

                // The answer is found by AnswerIndex; when no answer has that index, "???" is
                // shown instead of failing.
                var cevap = _activityData.Answers.FirstOrDefault(x => x.AnswerIndex == soru.AnswerIndex);
                var txtCevap = new TextBlock
                {
                    FontFamily = new FontFamily("calibri"),
                    FontSize = 20,
                    TextWrapping = TextWrapping.Wrap,
                    Width = 160,
                    TextAlignment = TextAlignment.Center,
                    HorizontalAlignment = HorizontalAlignment.Center,
                    Text = cevap == null ? "???" : cevap.Text
                };
                stackSecenekler.Children.Add(txtCevap);

                var separatot = new Separator
                {
                    Width = 150,
                    Margin = new Thickness(0, 20, 0, 20)
                };
                stackSecenekler.Children.Add(separatot);
            }
        }
        else if (_statisticType == StatisticType.TrueFalse)
        {
            foreach (var sodruYanlis in _activityTrueFalseData.Answers)
            {
                var txtSoru = new TextBlock
                {
                    FontFamily = new FontFamily("calibri"),
                    FontSize = 20,
                    TextWrapping = TextWrapping.Wrap,
                    Width = 160,
                    TextAlignment = TextAlignment.Center,
                    HorizontalAlignment = HorizontalAlignment.Center
                };
                // Statements whose text ends in "jpg" keep an empty text block, so only the arrow
                // and answer appear for them.
                if (!sodruYanlis.QuestionText.EndsWith("jpg"))
                {
                    if (sodruYanlis.QuestionText.StartsWith("{F1"))
                    {
                        // Text starting with "{F1" loses its first four and last four characters,
                        // e.g. a 12-character text keeps characters 4 to 7.
                        txtSoru.Text = sodruYanlis.QuestionText.Substring(4, sodruYanlis.QuestionText.Length - 8);
                    }
                    else
                    {
                        txtSoru.Text = sodruYanlis.QuestionText;
                    }
                }
                stackSecenekler.Children.Add(txtSoru);

                var arrowDown = new DownArrow
                {
                    Width = 32,
                    Height = 32,
                    Margin = new Thickness(0, 10, 0, 0),
                    HorizontalAlignment = HorizontalAlignment.Center
                };
                stackSecenekler.Children.Add(arrowDown);

                var txtCevap = new TextBlock
                {
                    FontFamily = new FontFamily("calibri"),
                    FontSize = 32,
                    TextWrapping = TextWrapping.Wrap,
                    Width = 160,
                    TextAlignment = TextAlignment.Center,
                    HorizontalAlignment = HorizontalAlignment.Center,
                    Text = sodruYanlis.TrueAnswer
                };
                stackSecenekler.Children.Add(txtCevap);

                var separatot = new Separator
                {
                    Width = 150,
                    Margin = new Thickness(0, 20, 0, 20)
                };
                stackSecenekler.Children.Add(separatot);
            }
        }
        else if (_statisticType == StatisticType.GapFilling)
        {
            // Rows are numbered by QuestionNumber. Every number from min to max gets a panel and
            // separator, even if no answer has that number. An empty Answers list makes Max throw,
            // which the Loaded handler reports.
            var maxSatir = _activityGapFillingData.Answers.Select(x => x.QuestionNumber).Max();
            var minSatir = _activityGapFillingData.Answers.Select(x => x.QuestionNumber).Min();
            for (var i = minSatir; i <= maxSatir; i++)
            {
                // A copy of the loop counter for the Where lambda, so each row filter uses that
                // iteration's number.
                var nn = i;
                var satir = _activityGapFillingData.Answers.Where(x => x.QuestionNumber == nn);
                var wrap = new WrapPanel
                {
                    Width = 150,
                    Orientation = Orientation.Horizontal,
                    HorizontalAlignment = HorizontalAlignment.Center
                };
                foreach (var gapFillingType in satir)
                {
                    var cevap = new TextBlock
                    {
                        FontFamily = new FontFamily("calibri"),
                        FontSize = 20
                    };
                    // Hidden parts are the blanks, shown in a distinct colour so the filled-in
                    // words stand out within the sentence.
                    if (gapFillingType.IsHidden)
                        cevap.Foreground = new SolidColorBrush(Color.FromRgb(111, 177, 44));
                    cevap.Margin = new Thickness(0,0,5,0);
                    cevap.Text = gapFillingType.Text;
                    wrap.Children.Add(cevap);
                }
                stackSecenekler.Children.Add(wrap);

                var separatot = new Separator
                {
                    Width = 150,
                    Margin = new Thickness(0, 20, 0, 20)
                };
                stackSecenekler.Children.Add(separatot);

            }

        }
    }
    /// <summary>
    /// Adds one answer key row per test question, numbered from 1. The option count of the first
    /// question is used for every row. Written and open-ended questions are flagged so the key can
    /// show them differently.
    /// </summary>
    private void IsaretlemeleriGoster()
    {
        try
        {
            var seceneksayisi = _questions[0].OptionsCount;
            for (var i = 0; i < _questions.Count; i++)
            {
                var yaziliSoru = _questions[i].QuestionType == QuestionType.YaziliSorulari ||
                                 _questions[i].QuestionType == QuestionType.AcikUclu;

                var cev = new TestAnswerKey(seceneksayisi, i + 1, _questions[i].Answer, _questions[i].StudentAnswer, yaziliSoru)
                {
                    HorizontalAlignment = HorizontalAlignment.Left
                };
                stackSecenekler.Children.Add(cev);
            }
        }
        catch (Exception ex)
        {
            CommonService.ShowMessage(ex.Message, "", "E265");
        }
    }

    /// <summary>
    /// Scales the bars so that all questions together would be 300 pixels tall. The score is the
    /// percentage of correct answers. For 10 questions with 7 right, 2 wrong and 1 blank, each
    /// question is 30 pixels, giving bars of 210, 60 and 30 and a score of 70.
    /// </summary>
    private void GrafikleriCiz(int soruSayisi, int dogru, int yanlis, int bos)
    {
        var yuzde = 300 / Convert.ToDouble(soruSayisi);
        brdDogru.Height = yuzde * dogru;
        brdYanlis.Height = yuzde * yanlis;
        brdBos.Height = yuzde * bos;
        txtDogruSayisi.Text = dogru.ToString();
        txtYanlisSayisi.Text = yanlis.ToString();
        txtBosSayisi.Text = bos.ToString();

        // Math.Round uses banker's rounding by default, so 1 right out of 8 (12.5) shows 12 while
        // 2 of 3 (66.67) shows 67. The invariant culture keeps the digits culture-neutral.
        txtPuan.Text = Math.Round(dogru * 100d / soruSayisi, 0).ToString(CultureInfo.InvariantCulture);
    }

    private void BaslikGoster(string baslik)
    {
        txtBaslik.Text = baslik;
    }

    /// <summary>
    /// Clicking the statistics surface closes it the same way as the close button.
    /// </summary>
    private void IstatistikMouseDown(object sender, MouseButtonEventArgs e)
    {
        StatisticsClosed?.Invoke(this);
    }
    private void btnKapat_Click(object sender, RoutedEventArgs e)
    {
        StatisticsClosed?.Invoke(this);
    }
}
