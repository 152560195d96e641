/*
 * Runs a matching activity: it loads question and answer items from ActivitiesCE.json, shuffles
 * them, places questions down the left edge of icCanvas and answers down the right, and lets the
 * user draw a line from a question to an answer. The click handler keeps the pairing state: the
 * pending line, the awaited AnswerIndex, and the right and wrong counts. The mouse-move handler
 * and the answer animation callback read that state. When no unused question is left, or the
 * finish button is pressed, the timer stops and a Statistics view is shown in the brdUstKatman
 * overlay; closing that view raises the close event.
 */
using System;
using System.IO;
using System.Linq;
using System.Linq.Expressions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Media.Effects;
using System.Windows.Shapes;
using Newtonsoft.Json;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using AllaNia.Core.UserControls;
using Color = System.Windows.Media.Color;
using Image = System.Windows.Controls.Image;
using Timer = System.Windows.Forms.Timer;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Interaction logic for MatchActivity.xaml
    /// </summary>
    public partial class MatchActivity
    {
        /// <summary>
        /// Raised with this control as its argument once the statistics view is closed.
        /// </summary>
        public event CloseObjectEventDelegate EslestirmeEtkinligiKapatildiEventHandler;

        /// <summary>
        /// Count of correct pairings, passed to Statistics together with _false.
        /// </summary>
        private int _true;
        /// <summary>
        /// Fraction of the control's actual width and height used for icCanvas and for the shape
        /// layout; 0.96 leaves a 4% margin.
        /// </summary>
        private readonly double marginCoef = 0.96;
        private int _false;

        /// <summary>
        /// Stroke thickness of every pairing line.
        /// </summary>
        private readonly double cizgiKalinligi = 7;

        /// <summary>
        /// Windows Forms timer that drives the elapsed-time display, set to tick once a second.
        /// </summary>
        private readonly Timer timer = new System.Windows.Forms.Timer();
        /// <summary>
        /// Elapsed seconds; they only advance while saatAktif is true, so pausing the clock freezes
        /// the count while the timer keeps running.
        /// </summary>
        private int gecenSure;
        private bool saatAktif;
        /// <summary>
        /// True between a question click and the answer click that completes the pair; it also
        /// enables line tracking in the mouse-move handler.
        /// </summary>
        private bool eslestirilmeBasladi;
        /// <summary>
        /// Once set, shape clicks and mouse moves are ignored.
        /// </summary>
        private bool testTamamlandi;
        private readonly ActivitySource _activitySource;
        private readonly ToolBox _toolBox;
        /// <summary>
        /// AnswerIndex of the question waiting for an answer, or -1 when none is pending.
        /// </summary>
        private int soruCevapIndex = -1;
        private MatchEvents etkinlikInfo;
        private double canvasGenislik;
        private double canvasYukseklik;
        /// <summary>
        /// Line for the current pair; a new instance is created for each question, so earlier lines
        /// stay on the canvas with their result colour.
        /// </summary>
        private System.Windows.Shapes.Line cizgi = new System.Windows.Shapes.Line();

        public MatchActivity(ActivitySource activitySource, ToolBox toolBox)
        {
            // If InitializeComponent throws, the message is shown with code E286 and the Loaded
            // and MouseMove handlers are never attached.
            try
            {
                InitializeComponent();
                _activitySource = activitySource;
                _toolBox = toolBox;
                Loaded += EtkEslestir_Loaded;
                MouseMove += etkEslestir_MouseMove;
            }
            catch (Exception exception)
            {
                CommonService.ShowMessage(exception.Message, "", "E286");
            }
        }

        private void CanvasEbatAyarla()
        {
            // Before loading, the actual size is still zero, so resizing is skipped.
            if (!IsLoaded)
                return;
            icCanvas.Width = ActualWidth * marginCoef;
            icCanvas.Height = ActualHeight * marginCoef;
        }

        /// <summary>
        /// Starts or resumes counting and forces saatAktif to true. The Tick handler is removed
        /// before being added, so repeated calls, such as the one from directive_Unloaded, attach
        /// it only once.
        /// </summary>
        private void SaatiBaslat()
        {
            saatAktif = true;
            timer.Interval = 1000;
            timer.Enabled = true;
            timer.Start();
            timer.Tick -= timer_Tick;
            timer.Tick += timer_Tick;
        }

        private void timer_Tick(object sender, EventArgs e)
        {
            // Ticks that arrive while the clock is paused or after the timer is stopped leave the
            // count unchanged.
            if (timer.Enabled == false || saatAktif == false)
                return;
            gecenSure++;
            // Example: 3725 seconds give 1 hour, 2 minutes and 5 seconds, displayed as 01:02:05.
            var gecenTs = new TimeSpan(0, 0, gecenSure);
            txtSure.Text = string.Format("{0}:{1}:{2}",
                gecenTs.Hours.ToString("D2"),
                gecenTs.Minutes.ToString("D2"),
                gecenTs.Seconds.ToString("D2")
            );
        }

        private void TemaRengiAyarla()
        {
            AppSettingsModel.SetBg(brdtestTool);
        }

        private void EtkEslestir_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                AppSettingsModel.SetBg(brdtestTool);
                TemaRengiAyarla();
                // Sizes icCanvas; SekilleriYerlestir computes the same 0.96 fraction itself for
                // the shape positions.
                CanvasEbatAyarla();
                // XmlOku has already shown its own error before returning false; the exception
                // here adds a second message with code E288.
                if (XmlOku() == false)
                    throw new Exception("Etkinlik eşleştirme bilgilerine ulaşılamadı!");
                if (etkinlikInfo.Questions.Count == 0)
                    throw new Exception("Etkinlikte soru yok!");
                // Sorting by the random keys set in XmlOku shuffles the two lists independently,
                // so an answer's row need not match its question's row.
                etkinlikInfo.Questions = etkinlikInfo.Questions.OrderBy(x => x.RandomOrderValue).ToList();
                etkinlikInfo.Answers = etkinlikInfo.Answers.OrderBy(x => x.RandomOrderValue).ToList();
                AracKutusunuDuzenle();
                SekilleriYerlestir();
                SaatiBaslat();
            }
            catch (Exception exception)
            {
                CommonService.ShowMessage(exception.Message, "", "E288");
            }
        }

        private void AracKutusunuDuzenle()
        {
            // The picture and sound instruction buttons are hidden when the activity gives no file
            // name for them.
            if (etkinlikInfo.Image == "")
                btnResimliYonerge.Visibility = Visibility.Collapsed;
            if (etkinlikInfo.Sound == "")
                btnSesliYonerge.Visibility = Visibility.Collapsed;
        }

        private void SekilleriYerlestir()
        {
            try
            {
                var rnd = new Random();
                // The row count comes from the longer list, so both columns share one shape height
                // and one spacing even when the lists differ in length.
                int kareSayisi = Math.Max(etkinlikInfo.Questions.Count, etkinlikInfo.Answers.Count);
                canvasGenislik = ActualWidth * marginCoef;
                canvasYukseklik = ActualHeight * marginCoef;

                // bosluk is the gap as a fraction of shape height and falls linearly with the row
                // count: coef2 is about 0.767, so the gap is 0.5 for 4 rows and 0.1 for 10 rows.
                double coef = -1.0 / 15.0;
                double coef2 = 0.1 - 10 * coef;
                double bosluk = kareSayisi * coef + coef2;
                // Solves n*h + (n-1)*bosluk*h = canvas height. For 4 rows on a 550-high canvas, h
                // = 550/5.5 = 100 and arabosluk works out to bosluk*h = 50, giving tops 0, 150,
                // 300 and 450.
                double sekilYukseklik = canvasYukseklik / (kareSayisi + (kareSayisi - 1) * bosluk);
                // With a single row this is 0/0, which is NaN for doubles; the i > 0 checks below
                // keep it out of the first row's top.
                double arabosluk = (canvasYukseklik - kareSayisi * sekilYukseklik) / (kareSayisi - 1);
                double sekilGenislik = canvasGenislik * 0.4;
                // One random frame colour for every shape in the activity, with each channel in
                // 50..149.
                var R = (byte)rnd.Next(50, 150);
                var G = (byte)rnd.Next(50, 150);
                var B = (byte)rnd.Next(50, 150);

                // Questions sit at the left edge. Only answers subscribe to AnimasyonTamamlandi,
                // so completion is checked after an answer's effect finishes.
                for (int i = 0; i < etkinlikInfo.Questions.Count; i++)
                {
                    CombineShapeLeft sekil = new CombineShapeLeft(etkinlikInfo.Questions[i]);
                    sekil.MouseDown += Sekil_MouseDown;
                    sekil.FrameColorBrush = new SolidColorBrush(Color.FromRgb(R, G, B));
                    sekil.Width = sekilGenislik;
                    sekil.Height = sekilYukseklik;

                    System.Windows.Controls.Canvas.SetLeft(sekil, 0);
                    var top = sekilYukseklik * i;
                    if (i > 0)
                    {
                        top += i * arabosluk;
                    }

                    System.Windows.Controls.Canvas.SetTop(sekil, top);
                    icCanvas.Children.Add(sekil);
                }

                for (int i = 0; i < etkinlikInfo.Answers.Count; i++)
                {
                    CombineShapeLeft sekil = new CombineShapeLeft(etkinlikInfo.Answers[i]);
                    sekil.AnimasyonTamamlandi += sekil_AnimasyonTamamlandi;
                    sekil.MouseDown += Sekil_MouseDown;
                    sekil.FrameColorBrush = new SolidColorBrush(Color.FromRgb(R, G, B));
                    sekil.Width = sekilGenislik;
                    sekil.Height = sekilYukseklik;
                    // Answer shapes get both transform angles set to 180 and are placed flush with
                    // the right edge of the layout width.
                    sekil.transform1.Angle = 180;
                    sekil.transform2.Angle = 180;

                    System.Windows.Controls.Canvas.SetLeft(sekil, canvasGenislik - sekilGenislik);
                    var top = sekilYukseklik * i;
                    if (i > 0)
                    {
                        top += i * arabosluk;
                    }

                    System.Windows.Controls.Canvas.SetTop(sekil, top);
                    icCanvas.Children.Add(sekil);
                }

            }
            catch (Exception exception)
            {
                CommonService.ShowMessage(exception.Message, "", "E291");
            }
        }

        private void sekil_AnimasyonTamamlandi()
        {
            // A question is marked used on the first click of its pair, so this count reaches zero
            // once every question has been started.
            int bitirilmeyenSoru = etkinlikInfo.Questions.Count(x => x.IsQuestion == true && x.IsUsed == false);

            if (bitirilmeyenSoru > 0)
                return;

            testTamamlandi = true;
            TestSonucunuGoster();
        }

        /// <summary>
        /// Handles both steps of a pair. The first click must land on an unused question: it starts
        /// a grey line at the delik centre and records the expected AnswerIndex. The next click on
        /// an answer ends the pair. Question clicks in between are ignored, and answer clicks with
        /// no pending question do nothing.
        /// </summary>
        private void Sekil_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Marking the event handled stops it from bubbling up to container handlers.
            e.Handled = true;
            CombineShapeLeft sekil = sender as CombineShapeLeft;

            if (testTamamlandi)
                return;
            // Half the delik width serves as both the X and the Y offset from its top-left corner.
            double sekilYarisi = sekil.delik.ActualWidth / 2;
            var p = (UIElement)icCanvas;
            Point sekilUstSolKosesi = sekil.delik.TranslatePoint(new Point(0, 0), p);

            if (eslestirilmeBasladi)
            {
                if (sekil.QuestionAnswer.IsQuestion == true)
                    return;
                sekil.FrameColorBrush = new SolidColorBrush(Colors.Orange);
                sekil.QuestionAnswer.IsUsed = true;
                eslestirilmeBasladi = false;
                var testSonucuRengi = new SolidColorBrush(Color.FromRgb(111, 177, 44));
                // The match is correct when the answer's AnswerIndex equals the one stored from
                // the question. A correct match colours the line green and calls RightEffect; a
                // wrong one colours it red and calls WrongEffect.
                if (sekil.QuestionAnswer.AnswerIndex == soruCevapIndex)
                {
                    _true++;
                    sekil.RightEffect();
                }
                else
                {
                    _false++;
                    testSonucuRengi = new SolidColorBrush(Color.FromRgb(244, 44, 44));
                    sekil.WrongEffect();
                }

                cizgi.Stroke = testSonucuRengi;

                soruCevapIndex = -1;
                // Questions have already returned above, so this always applies here; the half
                // width is subtracted, to match the 180-degree angle set on answer shapes.
                if (sekil.QuestionAnswer.IsQuestion == false)
                    sekilYarisi *= -1;
                cizgi.X2 = sekilUstSolKosesi.X + sekilYarisi;
                cizgi.Y2 = sekilUstSolKosesi.Y + sekilYarisi;
            }
            else if (sekil.QuestionAnswer.IsQuestion == true && sekil.QuestionAnswer.IsUsed == false)
            {
                // A fresh line is added to the canvas; it starts and ends at the question's centre
                // until the pointer moves.
                cizgi = new System.Windows.Shapes.Line();
                cizgi.Effect = new DropShadowEffect { BlurRadius = 5, Opacity = 0.5, ShadowDepth = 0 };
                cizgi.StrokeStartLineCap = PenLineCap.Round;
                cizgi.StrokeEndLineCap = PenLineCap.Round;
                cizgi.StrokeThickness = cizgiKalinligi;
                cizgi.Stroke = new SolidColorBrush(Color.FromRgb(150, 150, 150));
                cizgi.X1 = sekilUstSolKosesi.X + sekilYarisi;
                cizgi.Y1 = sekilUstSolKosesi.Y + sekilYarisi;
                cizgi.X2 = cizgi.X1;
                cizgi.Y2 = cizgi.Y1;
                icCanvas.Children.Add(cizgi);
                sekil.FrameColorBrush = new SolidColorBrush(Colors.Orange);
                sekil.QuestionAnswer.IsUsed = true;
                eslestirilmeBasladi = true;
                soruCevapIndex = sekil.QuestionAnswer.AnswerIndex;
            }
        }

        /// <summary>
        /// Moves the pending line's end with the pointer, but only while a pair is open, the test
        /// is running and the source Type is CE; the end sits 5 units up and left of the pointer.
        /// </summary>
        private void etkEslestir_MouseMove(object sender, MouseEventArgs e)
        {
            if (testTamamlandi)
                return;

            if (eslestirilmeBasladi == false)
                return;

            if (_activitySource.Type != "CE")
                return;

            var pos = e.GetPosition(icCanvas);

            cizgi.X2 = pos.X - 5;
            cizgi.Y2 = pos.Y - 5;
        }

        /// <summary>
        /// The finish button can call this before every question is matched. The statistics receive
        /// the current right and wrong counts and the displayed elapsed time.
        /// </summary>
        private void TestSonucunuGoster()
        {
            try
            {
                testTamamlandi = true;
                timer.Stop();
                timer.Enabled = false;
                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = System.Windows.Visibility.Visible;
                var istatistik = new Statistics(etkinlikInfo, _true, _false, txtSure.Text);
                istatistik.StatisticsClosed += istatistik_IstatistikKapatildi;
                brdUstKatman.Child = istatistik;
            }
            catch (Exception exception)
            {
                // If building the statistics view fails, the overlay is removed and the toolbox
                // restored, but the timer stays stopped.
                CommonService.ShowMessage(exception.Message, "", "E372");
                brdUstKatman.Child = null;
                _toolBox.Visibility = Visibility.Visible;
                brdUstKatman.Visibility = System.Windows.Visibility.Hidden;
            }
        }

        /// <summary>
        /// Clears the overlay, restores the toolbox, then raises the close event for the host.
        /// </summary>
        private void istatistik_IstatistikKapatildi(UserControl userControl)
        {
            brdUstKatman.Child = null;
            _toolBox.Visibility = Visibility.Visible;
            brdUstKatman.Visibility = System.Windows.Visibility.Hidden;
            brdUstKatman.Child = null;
            userControl = null;
            EslestirmeEtkinligiKapatildiEventHandler?.Invoke(this);
        }

        /// <summary>
        /// Reads ActivitiesCE.json from the book data directory into etkinlikInfo. Questions are
        /// flagged IsQuestion and answers are not; all items start unused and get a random sort key
        /// in 0..99999. Any failure, including a missing file, shows code E287 and returns false.
        /// </summary>
        private bool XmlOku()
        {
            try
            {
                var path = CommonService.Paths.BaseBookDirectory + @"Book\Data\ActivitiesCE.json";
                if (!File.Exists(path))
                    throw new Exception("Etkinlik xml dosyası eksik!\n" + path);
                var allText = File.ReadAllText(path);
                etkinlikInfo = JsonConvert.DeserializeObject<MatchEvents>(allText);

                var rnd = new Random();

                foreach (var qa in etkinlikInfo.Questions)
                {
                    qa.IsQuestion = true;
                    qa.IsUsed = false;
                    qa.RandomOrderValue = rnd.Next(0, 100000);
                }
                foreach (var qa in etkinlikInfo.Answers)
                {
                    qa.IsQuestion = false;
                    qa.IsUsed = false;
                    qa.RandomOrderValue = rnd.Next(0, 100000);
                }
                return true;
            }
            catch (Exception exception)
            {
                CommonService.ShowMessage(exception.Message, "", "E287");
                return false;
            }
        }

        /// <summary>
        /// Clicking the clock pauses or resumes counting without stopping the timer, and swaps the
        /// foreground and background colours to show the state.
        /// </summary>
        private void saatMouseDown_EventHandler(object sender, MouseButtonEventArgs e)
        {
            saatAktif = !saatAktif;
            if (saatAktif == true)
            {
                brdSaatzemin.Background = new SolidColorBrush(Color.FromRgb(180, 200, 210));
                txtSure.Foreground = new SolidColorBrush(Color.FromRgb(70, 70, 70));
            }
            else
            {

                txtSure.Foreground = new SolidColorBrush(Color.FromRgb(180, 200, 210));
                brdSaatzemin.Background = new SolidColorBrush(Color.FromRgb(70, 70, 70));
            }
        }

        private void btnTestiBitir_Click(object sender, RoutedEventArgs e)
        {
            TestSonucunuGoster();
        }

        /// <summary>
        /// Shows the directive text in the overlay; a built-in default is used when the activity's
        /// directive is blank or whitespace. The toolbox stays hidden until the view unloads.
        /// </summary>
        private void YonergeAc()
        {
            try
            {
                var strYonerge = etkinlikInfo.Directive.Trim() == ""
                    ? "Sol tarafta verilenleri sağ taraftaki şekillerden uygun olanları ile eşleştiriniz."
                    : etkinlikInfo.Directive;
                brdUstKatman.Visibility = System.Windows.Visibility.Visible;
                var dirView = new Directive(strYonerge);
                dirView.Unloaded += directive_Unloaded;
                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Child = dirView;
            }
            catch (Exception)
            {
                // On failure the overlay is hidden and the toolbox shown again, with no message.
                _toolBox.Visibility = Visibility.Visible;
                brdUstKatman.Visibility = System.Windows.Visibility.Hidden;
            }
        }
        private void btnYonerge_Click(object sender, RoutedEventArgs e)
        {
            YonergeAc();
        }

        /// <summary>
        /// Besides restoring the toolbox, closing the directive restarts the clock through
        /// SaatiBaslat.
        /// </summary>
        private void directive_Unloaded(object sender, RoutedEventArgs e)
        {
            _toolBox.Visibility = Visibility.Visible;
            brdUstKatman.Visibility = System.Windows.Visibility.Hidden;
            SaatiBaslat();
        }

        /// <summary>
        /// Plays the activity's mp3 from Book\Sound in the overlay. A missing file is reported with
        /// code E321 and the toolbox stays visible.
        /// </summary>
        private void btnSesliYonerge_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                var soundPath = CommonService.Paths.BaseBookDirectory + @"Book\Sound\" +
                                etkinlikInfo.Sound + ".mp3";
                if (!File.Exists(soundPath))
                    throw new Exception("Ses dosyası bulunamadı.\n" + etkinlikInfo.Sound + ".mp3");
                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = System.Windows.Visibility.Visible;
                var sesPlayer = new SoundPlayer(soundPath, true);
                sesPlayer.Unloaded += sesPlayer_Unloaded;
                brdUstKatman.Child = sesPlayer;
            }
            catch (Exception exception)
            {
                CommonService.ShowMessage(exception.Message, "", "E321");
                brdUstKatman.Visibility = Visibility.Hidden;
                _toolBox.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Unloading the player view returns control to the toolbox.
        /// </summary>
        private void sesPlayer_Unloaded(object sender, RoutedEventArgs e)
        {
            brdUstKatman.Visibility = Visibility.Hidden;
            _toolBox.Visibility = Visibility.Visible;
        }

        /// <summary>
        /// Shows the activity's jpg from Book\Images\ActivityImages in a Poster view; a missing
        /// file is reported with code E320.
        /// </summary>
        private void btnResimliYonerge_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                var imagePath = CommonService.Paths.BaseBookDirectory + @"Book\Images\ActivityImages\" +
                                etkinlikInfo.Image + ".jpg";
                if (!File.Exists(imagePath))
                    throw new Exception("Resim dosyası bulunamadı.\n" + etkinlikInfo.Image + ".jpg");
                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = System.Windows.Visibility.Visible;
                var directiveView = new Poster(imagePath, false);
                directiveView.Unloaded += poster_Unloaded;
                brdUstKatman.Child = directiveView;
            }
            catch (Exception exception)
            {
                CommonService.ShowMessage(exception.Message, "", "E320");
                brdUstKatman.Visibility = Visibility.Hidden;
                _toolBox.Visibility = Visibility.Visible;
            }
        }

        private void poster_Unloaded(object sender, RoutedEventArgs e)
        {
            brdUstKatman.Visibility = Visibility.Hidden;
            _toolBox.Visibility = Visibility.Visible;
        }
    }
}
