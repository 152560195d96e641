/*
 * Runs a matching activity in which question cards in the left column are dragged onto answer
 * cards in the right column, with a running clock and counters for correct and wrong drops. On
 * Loaded it reads the activity from a JSON file under the book directory, shuffles both lists,
 * lays the cards out on icCanvas and starts a one-second timer. A mouse down on a question card
 * stores the drag start in the static Tasi fields. MouseMove on the control then moves that card,
 * and MouseUp scores it against the first overlapping unused answer card. When the Questions list
 * has no unused item left, or the finish button is clicked, a Statistics view fills brdUstKatman,
 * and closing it raises CombineActivityClosedEventHandler. The same overlay border also hosts the
 * directive, sound player and image views, and the toolbox is hidden while any of them is shown.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using Newtonsoft.Json;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using Color = System.Windows.Media.Color;
using MouseEventArgs = System.Windows.Input.MouseEventArgs;
using Timer = System.Windows.Forms.Timer;
using TimeSpan = System.TimeSpan;
using UserControl = System.Windows.Controls.UserControl;

namespace AllaNia.UserControls
{
    public partial class CombineActivity
    {
        /// <summary>
        /// Share of the control's actual size given to the canvas, used both in CanvasEbatAyarla
        /// and in the layout math of PlaceShapes.
        /// </summary>
        private const double MarginCoef = 0.96;

        /// <summary>
        /// Raised with this control as argument after the statistics view is closed, so the host
        /// can remove the activity.
        /// </summary>
        public event CloseObjectEventDelegate CombineActivityClosedEventHandler;

        /// <summary>
        /// Count of drops scored as correct; the next field counts the wrong ones. Both are passed
        /// to Statistics when the test ends.
        /// </summary>
        private int _true;
        private int _false;
        /// <summary>
        /// Windows Forms timer that ticks once a second on the UI thread, so timer_Tick can write
        /// to txtSure directly.
        /// </summary>
        private readonly Timer _timer = new Timer();
        /// <summary>
        /// Whole seconds counted so far; only advances while _timerIsActive is true, so paused time
        /// is not counted.
        /// </summary>
        private int _elapsedTime;
        /// <summary>
        /// Pause flag toggled by clicking the clock; the timer keeps ticking, but ticks are ignored
        /// while this is false.
        /// </summary>
        private bool _timerIsActive;
        /// <summary>
        /// Set once the result is shown; after that, mouse down and mouse move no longer start or
        /// move a drag.
        /// </summary>
        private bool _testCompleted;
        private readonly ActivitySource _elemnent;
        private readonly ToolBox _toolBox;
        /// <summary>
        /// Card picked up by the last mouse down, or null when no drag is in progress; MouseUp
        /// clears it after scoring.
        /// </summary>
        private DragAndCombineShape _draggedShape;
        private readonly List<DragAndCombineShape> _shapes = new List<DragAndCombineShape>();
        /// <summary>
        /// Raised by one on each pick-up so the card being dragged is drawn above every card placed
        /// or moved before it.
        /// </summary>
        private int _lastZIndex = 100;
        /// <summary>
        /// Random frame brush shared by all question cards, restored on a card when it is dropped;
        /// the next field is the same for answer cards.
        /// </summary>
        private SolidColorBrush _firstQuestionColor;
        private SolidColorBrush _firstAnswerColor;
        private MatchEvents _activityInfo;
        private double _canvasWidth;
        private double _canvasHeight;

        /// <summary>
        /// Drag state: whether a drag is running, the mouse position at pick-up and the card's
        /// Canvas left/top at pick-up. The fields are static, so one drag state is shared by every
        /// instance of this control.
        /// </summary>
        private struct Tasi
        {
            public static bool tasiniyor;
            public static Point mouseIlkKonum;
            public static double nesneTop0, nesneLeft0;
        }

        /// <summary>
        /// Only stores the arguments and wires the handlers; loading and layout wait for Loaded,
        /// because PlaceShapes needs ActualWidth and ActualHeight.
        /// </summary>
        public CombineActivity(ActivitySource elemanTag, ToolBox toolBox)
        {
            try
            {
                InitializeComponent();
                _elemnent = elemanTag;
                // MouseMove and MouseUp are attached to the whole control, not to the cards, so a
                // drag keeps following the pointer and can end outside the card.
                Loaded += etkBirlestir_Loaded;
                MouseMove += etkBirlestir_MouseMove;
                MouseUp += etkBirlestir_MouseUp;
                _toolBox = toolBox;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E303");
            }
        }

        /// <summary>
        /// Sets a one-second interval and starts the clock; called once, from the Loaded handler.
        /// </summary>
        private void StartTimer()
        {
            _timerIsActive = true;
            _timer.Interval = 1000;
            _timer.Enabled = true;
            _timer.Start();
            _timer.Tick += timer_Tick;
        }

        /// <summary>
        /// Turns the elapsed seconds into an hh:mm:ss text; for example, 3725 seconds gives 1 hour,
        /// 2 minutes and 5 seconds and shows 01:02:05.
        /// </summary>
        private void timer_Tick(object sender, EventArgs e)
        {
            if (!_timer.Enabled || !_timerIsActive) return;
            _elapsedTime++;
            var time = new TimeSpan(0, 0, _elapsedTime);
            txtSure.Text = string.Format("{0}:{1}:{2}",
                time.Hours.ToString("D2"),
                time.Minutes.ToString("D2"),
                time.Seconds.ToString("D2"));
        }

        #region Etkinliğin Kullanılan Mause Eventları

        /// <summary>
        /// Moves the dragged card by the pointer's offset from its pick-up point: a card picked up
        /// at left 0 with the mouse at X 50, and the mouse now at X 130, is set to left 80.
        /// </summary>
        private void etkBirlestir_MouseMove(object sender, MouseEventArgs e)
        {
            // No movement unless a drag was started, the test is still running and the card has
            // not already been scored.
            if (!Tasi.tasiniyor || _testCompleted || _draggedShape == null || _draggedShape.QuestionAnswer.IsUsed)
                return;

            var donenleft = Tasi.nesneLeft0;
            var donentop = Tasi.nesneTop0;
            var basla = Tasi.mouseIlkKonum;
            var p2 = e.GetPosition(this);

            Canvas.SetLeft(_draggedShape, donenleft + p2.X - basla.X);
            Canvas.SetTop(_draggedShape, donentop + p2.Y - basla.Y);
        }

        /// <summary>
        /// Sizes the inner canvas to 96% of the control; the IsLoaded guard skips the call while
        /// ActualWidth and ActualHeight are still unset.
        /// </summary>
        private void CanvasEbatAyarla()
        {
            if (!IsLoaded) return;

            icCanvas.Width = ActualWidth * MarginCoef;
            icCanvas.Height = ActualHeight * MarginCoef;
        }

        /// <summary>
        /// Loads the activity, checks it, shuffles it, builds the cards and starts the clock; any
        /// failure is reported with a message and the activity stays empty.
        /// </summary>
        private void etkBirlestir_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                CanvasEbatAyarla();

                // XmlOku has already shown its own message on failure; throwing here stops the
                // setup before layout.
                if (!XmlOku())
                    throw new Exception("Etkinlik eşleştirme bilgilerine ulaşılamadı!");

                if (_activityInfo == null)
                {
                    throw new Exception("Etkinlik bilgilerine ulaşılamadı");
                }

                // Layout needs at least one row, and every question needs an answer card, so an
                // empty list or differing counts end the setup.
                if (!_activityInfo.Questions.Any())
                {
                    throw new Exception("Etkinlikte soru yok!");
                }

                if (_activityInfo.Questions.Count != _activityInfo.Answers.Count)
                {
                    throw new Exception("Etkinlikte tanımlanan soru ve cavap sayıları farklı!");
                }

                // Sorting by the random values given in XmlOku shuffles the two lists separately,
                // so a question's row usually differs from its answer's row.
                _activityInfo.Questions = _activityInfo.Questions.OrderBy(x => x.RandomOrderValue).ToList();
                _activityInfo.Answers = _activityInfo.Answers.OrderBy(x => x.RandomOrderValue).ToList();
                EditToolBox();
                PlaceShapes();
                StartTimer();

                AppSettingsModel.SetBg(brdtestTool);
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E288");
            }
        }

        /// <summary>
        /// Hides the image and sound directive buttons when the activity names no image or sound
        /// file.
        /// </summary>
        private void EditToolBox()
        {
            if (_activityInfo.Image == "")
            {
                btnResimliYonerge.Visibility = Visibility.Collapsed;
            }

            if (_activityInfo.Sound == "")
            {
                btnSesliYonerge.Visibility = Visibility.Collapsed;
            }
        }

        /// <summary>
        /// Places one column of question cards on the left edge and one column of answer cards on
        /// the right edge, each a quarter of the canvas wide, all rows the same height with the
        /// same gap between them.
        /// </summary>
        private void PlaceShapes()
        {
            try
            {
                var rnd = new Random();

                // Row count; Loaded has already checked that both lists are the same size.
                var satir = Math.Max(_activityInfo.Questions.Count, _activityInfo.Answers.Count);

                //desen oluştur
                _canvasWidth = ActualWidth * MarginCoef;
                _canvasHeight = ActualHeight * MarginCoef;

                // The gap is oran times the card height, and oran falls by 1/15 for each extra
                // row: about 0.70 for 1 row, 0.43 for 5 rows and 0.1 for 10 rows.
                const double oran32 = -1 / 15d;
                const double oran21 = 0.1 - 10 * oran32;

                var oran = satir * oran32 + oran21;

                // Solves n·h + (n−1)·oran·h = canvas height; for 5 rows on a 600 high canvas, h =
                // 600 / (5 + 4·0.433) ≈ 89.1.
                var height = _canvasHeight / (satir + (satir - 1) * oran);

                // Space left over, split across the n−1 gaps: (600 − 5·89.1) / 4 ≈ 38.6. With a
                // single row this value is never used, because the gap is only added for i > 0.
                var margin = (_canvasHeight - satir * height) / (satir - 1);

                var width = _canvasWidth / 4;

                // Random.Next excludes its upper bound, so red is 0–255 and green and blue are
                // 20–99.
                _firstQuestionColor = new SolidColorBrush(Color.FromRgb(
                                        Convert.ToByte(rnd.Next(0, 256)),
                                        Convert.ToByte(rnd.Next(20, 100)),
                                        Convert.ToByte(rnd.Next(20, 100))));
                for (int i = 0; i < _activityInfo.Questions.Count; i++)
                {
                    var shape = new DragAndCombineShape(_activityInfo.Questions[i]);
                    _shapes.Add(shape);
                    // Only question cards get the mouse-down handler, so every drag starts from
                    // the left column.
                    shape.MouseDown += sekil_MouseDown;
                    shape.FrameSolidColorBrush = _firstQuestionColor;
                    shape.Width = width;
                    shape.Height = height;
                    Canvas.SetLeft(shape, 0);
                    // Row i starts at i card heights plus i gaps from the top.
                    var top = height * i;
                    if (i > 0)
                    {
                        top += i * margin;
                    }

                    Canvas.SetTop(shape, top);
                    icCanvas.Children.Add(shape);
                }

                // Same ranges as the question color, with blue as the free channel.
                _firstAnswerColor = new SolidColorBrush(Color.FromRgb(Convert.ToByte(rnd.Next(20, 100)),
                                        Convert.ToByte(rnd.Next(20, 100)), Convert.ToByte(rnd.Next(0, 256))));
                for (int i = 0; i < _activityInfo.Answers.Count; i++)
                {
                    var shape = new DragAndCombineShape(_activityInfo.Answers[i]);

                    _shapes.Add(shape);
                    shape.FrameSolidColorBrush = _firstAnswerColor;
                    shape.Width = width;
                    shape.Height = height;
                    // Both transforms of answer cards are turned by 180 degrees, so they face the
                    // question column.
                    shape.transform1.Angle = 180;
                    shape.transform2.Angle = 180;
                    // Right-aligns the answer column: its left edge is the canvas width minus one
                    // card width.
                    Canvas.SetLeft(shape, _canvasWidth - width);
                    var top = height * i;
                    if (i > 0)
                    {
                        top += i * margin;
                    }

                    Canvas.SetTop(shape, top);
                    icCanvas.Children.Add(shape);
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E291");
            }
        }

        /// <summary>
        /// Ends a drag and scores it against the first unused card of the other kind whose
        /// rectangle overlaps the dropped card's rectangle; dropping on empty space just leaves the
        /// card where it is.
        /// </summary>
        private void etkBirlestir_MouseUp(object sender, MouseButtonEventArgs e)
        {
            // Marked handled at once, so the mouse-up does not reach further handlers even when no
            // drag is running.
            e.Handled = true;

            try
            {
                Tasi.tasiniyor = false;
                if (_draggedShape == null) return;
                _draggedShape.FrameSolidColorBrush = _draggedShape.QuestionAnswer.IsQuestion ? _firstQuestionColor : _firstAnswerColor;
                _draggedShape.Opacity = 1;
                // The loop stops at the first overlap, so one drop is scored at most once even if
                // it covers several cards.
                foreach (var rectangle in _shapes)
                {
                    if (rectangle != _draggedShape && rectangle.QuestionAnswer.IsQuestion != _draggedShape.QuestionAnswer.IsQuestion && !rectangle.QuestionAnswer.IsUsed)
                    {
                        if (_draggedShape.rectangle.IntersectsWith(rectangle.rectangle))
                        {
                            // A match is decided by equal AnswerIndex values on the two items, not
                            // by their positions on the screen.
                            if (_draggedShape.QuestionAnswer.AnswerIndex == rectangle.QuestionAnswer.AnswerIndex)
                            {
                                _true++;
                                // Snaps the question card level with the answer card, then puts
                                // its left edge 0.904 of its own width before the answer's left
                                // edge; for example, an answer at 600 and a width of 200 give left
                                // 419.2.
                                Canvas.SetTop(_draggedShape, Canvas.GetTop(rectangle));
                                var a = rectangle.rectangle.Left;
                                var d = _draggedShape.rectangle.Width * 0.904;
                                var c = a - d;
                                Canvas.SetLeft(_draggedShape, c);
                                _draggedShape.FrameSolidColorBrush = new
                                    SolidColorBrush(Color.FromRgb(111, 177, 44));
                                _draggedShape.RightEffect();
                                // Marking both items used takes them out of later drags and
                                // overlap checks.
                                _draggedShape.QuestionAnswer.IsUsed = true;
                                rectangle.QuestionAnswer.IsUsed = true;
                                rectangle.FrameSolidColorBrush = new
                                    SolidColorBrush(Color.FromRgb(111, 177, 44));
                                _draggedShape.RightEffect();
                            }
                            else
                            {
                                // On a wrong match, the question side of the pair is marked used
                                // and framed red, so each question can be tried only once.
                                _false++;
                                if (_draggedShape.QuestionAnswer.IsQuestion)
                                {
                                    _draggedShape.FrameSolidColorBrush =
                                        new SolidColorBrush(Color.FromRgb(244, 44, 44));
                                    _draggedShape.WrongEffect();
                                    _draggedShape.QuestionAnswer.IsUsed = true;
                                }
                                else
                                {
                                    rectangle.FrameSolidColorBrush =
                                        new SolidColorBrush(Color.FromRgb(244, 44, 44));
                                    rectangle.WrongEffect();
                                    rectangle.QuestionAnswer.IsUsed = true;
                                }

                                // A wrongly dropped card goes back to where it was picked up.
                                Canvas.SetLeft(_draggedShape, Tasi.nesneLeft0);
                                Canvas.SetTop(_draggedShape, Tasi.nesneTop0);
                            }

                            break;
                        }
                    }
                }

                // The test ends on its own once the Questions list has no unused item left.
                var testCouldDone = _activityInfo.Questions.Any(x => x.IsQuestion && !x.IsUsed);
                if (!testCouldDone)
                {
                    TestSonucunuGoster();
                }

                // Cleared after scoring, so the next MouseUp with no new pick-up stops at the null
                // check.
                _draggedShape = null;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E306");
            }
        }

        /// <summary>
        /// Starts a drag: the card turns half-transparent, moves to the top of the stack and gets
        /// an orange frame, and the pick-up positions are stored for MouseMove and for putting the
        /// card back.
        /// </summary>
        private void sekil_MouseDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                var shapedDraggable = sender as DragAndCombineShape;
                // Cards already scored, or any card after the test has ended, cannot be picked up.
                if (_testCompleted || shapedDraggable.QuestionAnswer.IsUsed)
                    return;
                shapedDraggable.Opacity = 0.7;
                _lastZIndex++;
                Panel.SetZIndex(shapedDraggable, _lastZIndex);
                shapedDraggable.FrameSolidColorBrush = new SolidColorBrush(Colors.Orange);
                Tasi.tasiniyor = true;
                _draggedShape = shapedDraggable;
                // The mouse position is taken relative to the whole control, the same reference
                // MouseMove uses, so the two offsets match.
                Tasi.mouseIlkKonum = e.GetPosition(this);
                Tasi.nesneLeft0 = Canvas.GetLeft(shapedDraggable);
                Tasi.nesneTop0 = Canvas.GetTop(shapedDraggable);
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E305");
            }
        }

        #endregion Etkinliğin Kullanılan Mause Eventları

        #region Method

        /// <summary>
        /// Reads the activity from a JSON file, not XML, and tags every item: questions get
        /// IsQuestion true and answers false, all start unused, and each gets a random sort value
        /// from 0 to 99999.
        /// </summary>
        private bool XmlOku()
        {
            try
            {
                // The file path is fixed below the book's base directory, so every instance reads
                // the same activity file.
                var path = $"{CommonService.Paths.BaseBookDirectory}Book\\Data\\ActivitiesSB.json";
                if (!File.Exists(path))
                    throw new Exception("Etkinlik xml dosyası eksik!\n" + path);
                var json = File.ReadAllText(path);
                _activityInfo = JsonConvert.DeserializeObject<MatchEvents>(json);

                var rnd = new Random();

                foreach (var q in _activityInfo.Questions)
                {
                    q.IsQuestion = true;
                    q.IsUsed = false;
                    q.RandomOrderValue = rnd.Next(0, 100000);
                }

                foreach (var q in _activityInfo.Answers)
                {
                    q.IsQuestion = false;
                    q.IsUsed = false;
                    q.RandomOrderValue = rnd.Next(0, 100000);
                }

                // Returns false instead of throwing, after the message has been shown, so Loaded
                // can stop the setup.
                return true;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E287");
                return false;
            }
        }

        /// <summary>
        /// Testin sonucunu gösterse ortak etkinlik özellliklerini disable yap
        /// </summary>
        private void TestSonucunuGoster()
        {
            try
            {
                // Marks the test as finished first, so mouse handlers ignore any later input, and
                // stops the clock so the shown time stays fixed.
                _testCompleted = true;
                _timer.Stop();
                _timer.Enabled = false;
                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = Visibility.Visible;
                // The result view gets the counters and the clock text as shown at this moment.
                var istatistik = new Statistics(_activityInfo, _true, _false, txtSure.Text);
                // Bu task'daki hareketin result set olduktan sonra ne yapacağı tanımlanır
                istatistik.StatisticsClosed += istatistik_IstatistikKapatildi;
                brdUstKatman.Child = istatistik;
            }
            catch (Exception)
            {
                // If the result view cannot be built, the overlay is removed and the toolbox is
                // shown again.
                brdUstKatman.Child = null;
                _toolBox.Visibility = Visibility.Visible;
                brdUstKatman.Visibility = Visibility.Hidden;
            }
        }

        /// <summary>
        /// İstatistik formu kapatıldqktan sonra yapılacak işlemler
        /// </summary>
        /// <param name="userControl"></param>
        private void istatistik_IstatistikKapatildi(UserControl userControl)
        {
            // Clears the overlay and restores the toolbox before telling the host that the
            // activity has closed.
            brdUstKatman.Child = null;
            _toolBox.Visibility = Visibility.Visible;
            brdUstKatman.Visibility = Visibility.Hidden;
            userControl = null;
            CombineActivityClosedEventHandler(this);
        }

        /// <summary>
        /// Saatin tıklanmasıyla sayacın çalışması duraksatılır ya da devam ettirilir 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void saatMouseDown_EventHandler(object sender, MouseButtonEventArgs e)
        {
            // Each click on the clock flips between running and paused and swaps the two clock
            // colors to show the state.
            _timerIsActive = !_timerIsActive;
            if (_timerIsActive)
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

        /// <summary>
        /// Test bitirme butonuna tıklandığında testi sonlanır
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnTestiBitir_Click(object sender, RoutedEventArgs e)
        {
            // Ends the test at once, scoring only the drops made so far.
            TestSonucunuGoster();
        }

        /// <summary>
        /// Etkinliğe ait yönerge açılır
        /// </summary>
        private void YonergeAc()
        {
            try
            {
                // A directive that is empty or only whitespace is replaced by a default
                // instruction text.
                var metin = _activityInfo.Directive.Trim() == "" ? "Sol tarafta verilen şekilleri sürükleyerek sağ taraftaki şekillerden uygun olanları ile eşleştiriniz." : _activityInfo.Directive;
                brdUstKatman.Visibility = Visibility.Visible;
                var yonerge = new Directive(metin);
                // The toolbox comes back when the directive view is unloaded from the overlay.
                yonerge.Unloaded += directive_Unloaded;
                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Child = yonerge;
            }
            catch (Exception)
            {
                _toolBox.Visibility = Visibility.Visible;
                brdUstKatman.Visibility = Visibility.Hidden;
            }
        }

        /// <summary>
        /// Yönerge butonuna tıklanınca yönerge açılır
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnYonerge_Click(object sender, RoutedEventArgs e)
        {
            YonergeAc();
        }

        private void directive_Unloaded(object sender, RoutedEventArgs e)
        {
            _toolBox.Visibility = Visibility.Visible;
            brdUstKatman.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Yönergeyi sesli açmak için buton tıklanınca
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnSesliYonerge_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                // The sound name from the activity maps to an mp3 file in the book's Sound folder.
                var ses = $"{CommonService.Paths.BaseBookDirectory}Book\\Sound\\" + _activityInfo.Sound + ".mp3";
                if (!File.Exists(ses))
                {
                    throw new Exception("Ses dosyası bulunamadı." + "\n" + _activityInfo.Sound + ".mp3");
                }

                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = Visibility.Visible;
                // The player is placed in the overlay, and its Unloaded handler brings the toolbox
                // back.
                var player = new AllaNia.Core.UserControls.SoundPlayer(ses, true);
                player.Unloaded += sesPlayer_Unloaded;
                brdUstKatman.Child = player;
            }

            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E322");
                brdUstKatman.Visibility = Visibility.Hidden;
                _toolBox.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Restores the toolbox and hides the overlay once the sound player is taken out.
        /// </summary>
        void sesPlayer_Unloaded(object sender, RoutedEventArgs e)
        {
            brdUstKatman.Visibility = Visibility.Hidden;
            _toolBox.Visibility = Visibility.Visible;
        }

        /// <summary>
        /// Yönergeyi resimli açmak için buton tıklanınca
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnResimliYonerge_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                // The image name maps to a jpg file in the book's ActivityImages folder; a missing
                // file is reported and the overlay stays hidden.
                var resim = $"{CommonService.Paths.BaseBookDirectory}Book\\Images\\ActivityImages\\" + _activityInfo.Image + ".jpg";
                if (!File.Exists(resim))
                {
                    throw new Exception("Resim dosyası bulunamadı." + "\n" + _activityInfo.Image + ".jpg");
                }

                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = Visibility.Visible;

                // The poster is placed in the overlay, and its Unloaded handler restores the view.
                var img = new Poster(resim, false);
                img.Unloaded += poster_Unloaded;
                brdUstKatman.Child = img;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E323");
                brdUstKatman.Visibility = Visibility.Hidden;
                _toolBox.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Restores the toolbox and hides the overlay once the image view is taken out.
        /// </summary>
        void poster_Unloaded(object sender, RoutedEventArgs e)
        {
            brdUstKatman.Visibility = Visibility.Hidden;
            _toolBox.Visibility = Visibility.Visible;
        }
        #endregion Method
    }
}
