/*
 * Runs a true/false quiz read from a JSON file. One statement is shown at a time in brdOrtaBolge,
 * the option controls under it take a single answer per statement, and a one-second clock counts
 * the elapsed time. The shared ToolBox is borrowed while the control is on screen: its forward and
 * back buttons step _questionIndexNow and its page label shows the position, with handlers
 * attached on Loaded and removed on Unloaded. The directive, sound, image and statistics views
 * appear one at a time as the child of brdUstKatman while the toolbox is hidden. When every
 * statement is answered, or the finish button is pressed, the timer stops and Statistics shows the
 * right and wrong counts and the clock text. Closing that view raises
 * DogruYanlisEtkKapatildiEventHandler.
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
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using AllaNia.Core.UserControls;
using Timer = System.Windows.Forms.Timer;

// ReSharper disable CheckNamespace

namespace AllaNia.UserControls {
    public partial class TrueFalseActivity
    {
        /// <summary>
        /// _testCompleted stops Loaded from restarting the clock once the results are shown.
        /// _elapsedTime counts seconds from the first tick. _timerIsActive pauses counting without
        /// stopping the timer.
        /// </summary>
        private bool _testCompleted;
        private int _elapsedTime;
        private bool _timerIsActive;
        /// <summary>
        /// Holds the same option controls that are placed in stackSecenekler. They are built once
        /// and reused for every statement, only their status changes.
        /// </summary>
        private readonly List<TrueFalseOptions> _listSecenekKontroller = new List<TrueFalseOptions>();
        private readonly Timer _timer = new Timer();

        private readonly ActivitySource _element;
        private readonly ToolBox _toolBox;

        /// <summary>
        /// Right and wrong counts. Each statement adds to one of them at most once, because an
        /// answered statement ignores further clicks.
        /// </summary>
        private int _true;
        private int _false;

        /// <summary>
        /// _questionCount equals the number of Answers entries. _questionIndexNow is the statement
        /// on screen and stays in 0.._questionCount-1 through the navigation checks.
        /// </summary>
        private int _questionCount;
        private int _questionIndexNow;

        /// <summary>
        /// Stays null if reading the JSON fails. The constructor then throws into its own catch,
        /// and Loaded skips starting the clock because of its null check.
        /// </summary>
        private TrueFalse _activityInfo;

        /// <summary>
        /// Doğru Yanlış etkinliği sınıfı
        /// </summary>
        /// <param name="elementTag"></param>
        /// <param name="toolBox"></param>
        public TrueFalseActivity(ActivitySource elementTag, ToolBox toolBox)
        {
            try
            {
                InitializeComponent();

                Unloaded += etkDogruYanlis_Unloaded;
                Loaded += etkDogruYanlis_Loaded;
                _element = elementTag;
                _toolBox = toolBox;

                // Handlers are attached here as well as in Loaded. Loaded removes each one before
                // adding it, so the buttons never get two copies.
                _toolBox.AlternativeDirectiveKeysOpen = true;
                _toolBox.btnIleri2.Click += btnIleri2_Click;
                _toolBox.btnGeri2.Click += btnGeri2_Click;

                AppSettingsModel.SetBg(brdtestTool);

                // A failed read has already shown its own message. Throwing here skips every step
                // below, all of which need _activityInfo.
                if (!XmlOku()) {
                    throw new Exception("XML okuma hatası.\nEtkinlik eşleştirme bilgilerine ulaşılamadı!");
                }

                //XML den ses dosyası ve resim dosyası gelmiyor ise butonları göstermeyelim
                if (_activityInfo.Sound.Trim() == "")
                    btnSesliYonerge.Visibility = Visibility.Collapsed;

                // A blank Image name collapses the picture button, so btnResimliYonerge_Click is
                // not reachable without a name.
                if (_activityInfo.Image.Trim() == "") {
                    btnResimliYonerge.Visibility = Visibility.Collapsed;
                }

                // Order matters: the option controls must exist before SoruGoster sets their
                // status, and _questionIndexNow must be 0 because SoruGoster reads it as well as
                // its argument.
                SecenekKontrolunuYukle();
                _questionIndexNow = 0;
                SoruGoster(0);
                SaatiBaslat();
            } catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E312");
            }
        }

        /// <summary>
        /// Also called after a directive closes. Removing Tick before adding it keeps a single
        /// handler, and setting _timerIsActive ends any pause set by clicking the clock.
        /// </summary>
        private void SaatiBaslat() {
            _timerIsActive = true;
            _timer.Interval = 1000;
            _timer.Enabled = true;
            _timer.Start();
            _timer.Tick -= timer_Tick;
            _timer.Tick += timer_Tick;
        }

        /// <summary>
        /// Each tick adds one second while the timer is enabled and not paused. The text shows
        /// hours, minutes and seconds with two digits each, so 3725 seconds read 01:02:05.
        /// </summary>
        private void timer_Tick(object sender, EventArgs e) {
            if (!_timer.Enabled || !_timerIsActive) {
                return;
            }
            _elapsedTime += 1;
            var time = new TimeSpan(0, 0, _elapsedTime);
            txtSure.Text = $@"{time.Hours:D2}:{time.Minutes:D2}:{time.Seconds:D2}";
        }

        private void btnGeri2_Click(object sender, RoutedEventArgs e) {
            // Back does nothing on the first statement. The prefix decrement changes
            // _questionIndexNow before SoruGoster reads it.
            if (_questionIndexNow <= 0) {
                return;
            }
            SoruGoster(--_questionIndexNow);
        }

        private void btnIleri2_Click(object sender, RoutedEventArgs e) {
            // Forward stops at the last statement: with 10 statements, index 9 ignores the click.
            if (_questionIndexNow >= _questionCount - 1) {
                return;
            }
            SoruGoster(++_questionIndexNow);
        }

        /// <summary>
        /// Leaving the visual tree hands the toolbox back. Its alternative keys are turned off,
        /// both button handlers are removed so clicks no longer reach this control, and the clock
        /// stops without resetting _elapsedTime.
        /// </summary>
        private void etkDogruYanlis_Unloaded(object sender, RoutedEventArgs e) {
            _toolBox.AlternativeDirectiveKeysOpen = false;
            _toolBox.btnIleri2.Click -= btnIleri2_Click;
            _toolBox.btnGeri2.Click -= btnGeri2_Click;
            _timer.Stop();
            _timer.Tick -= timer_Tick;
        }

        /// <summary>
        /// Undoes Unloaded when the control is shown again. The -= before each += keeps a single
        /// handler, including on the first Loaded after the constructor has attached them. The
        /// clock resumes only for an unfinished test with loaded data.
        /// </summary>
        private void etkDogruYanlis_Loaded(object sender, RoutedEventArgs e) {
            _toolBox.AlternativeDirectiveKeysOpen = true;
            _toolBox.btnIleri2.Click -= btnIleri2_Click;
            _toolBox.btnIleri2.Click += btnIleri2_Click;
            _toolBox.btnGeri2.Click -= btnGeri2_Click;
            _toolBox.btnGeri2.Click += btnGeri2_Click;
            if (!_testCompleted && _activityInfo != null) {
                _timer.Tick -= timer_Tick;
                _timer.Tick += timer_Tick;
                _timer.Start();
            }
        }

        /// <summary>
        /// Secenek kontorllerini yükle
        /// </summary>
        private void SecenekKontrolunuYukle() {
            try {

                // The count is taken before the AskTypes check, so paging and the page label work
                // even when no option controls are built.
                _questionCount = _activityInfo.Answers.Count;

                if (_activityInfo.AskTypes.Count == 0)
                    return;

                for (var i = 0; i < _activityInfo.AskTypes.Count; i++)
                {
                    var item = new TrueFalseOptions(_activityInfo.AskTypes[i]);
                    item.MouseDown += ss_MouseDown;

                    // Every control except the last gets a 4-unit right margin, so two types give
                    // one gap between them.
                    if (i < _activityInfo.AskTypes.Count - 1)
                        item.Margin = new Thickness(0, 0, 4, 0);

                    _listSecenekKontroller.Add(item);
                    stackSecenekler.Children.Add(item);
                }

            } catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E313");
            }
        }

        /// <summary>
        /// Seçenek tıklama
        /// </summary>
        private void ss_MouseDown(object sender, MouseButtonEventArgs e) {
            try {
                // An answered statement ignores further clicks, so the first choice is final and
                // neither counter can be raised twice for it.
                if (_activityInfo.Answers[_questionIndexNow].IsAnswered)
                    return;

                var option = sender as TrueFalseOptions;
                var cevap = option.Answer;

                _activityInfo.Answers[_questionIndexNow].GivenAnswer = cevap;
                _activityInfo.Answers[_questionIndexNow].IsAnswered = true;

                if (cevap == _activityInfo.Answers[_questionIndexNow].TrueAnswer) {
                    _true++;
                    option.SetStatus(AnswerResult.True);
                }
                else {
                    _false++;
                    option.SetStatus(AnswerResult.False);
                }

                // Completion is checked after every answer. Answering the last open statement, in
                // any order, ends the test and opens the statistics view.
                if (_activityInfo.Answers.All(x => x.IsAnswered)) {
                    _testCompleted = true;
                    TestiTamamla();
                }

            } catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E314");
            }
        }

        /// <summary>
        /// Yönerge göster butonu tıklanınca 
        /// </summary>
        private void btnYonerge_Click(object sender, RoutedEventArgs e) {
            YonergeGoster();
        }

        /// <summary>
        /// Yönerge göster
        /// </summary>
        private void YonergeGoster() {
            try
            {
                // An empty or whitespace Directive falls back to the built-in instruction text;
                // otherwise the trimmed directive is used.
                var yonerge = _activityInfo.Directive.Trim() == ""
                    ? "Verilen cümleleri doğru ise “D” yanlış ise “Y” olarak kutucuklara işaretleyiniz."
                    : _activityInfo.Directive.Trim();

                brdUstKatman.Visibility = Visibility.Visible;

                var directive = new Directive(yonerge);
                _toolBox.Visibility = Visibility.Collapsed;
                // The directive's Unloaded is the way back from this overlay: directive_Unloaded
                // restores the toolbox and hides brdUstKatman.
                directive.Unloaded += directive_Unloaded;

                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Child = directive;
            }
            catch (Exception)
            {
                // On failure the toolbox and the overlay are put back without any message.
                _toolBox.Visibility = Visibility.Visible;
                brdUstKatman.Visibility = Visibility.Hidden;
            }
        }

        /// <summary>
        /// Also calls SaatiBaslat, which sets _timerIsActive and starts the timer whatever its
        /// state was before the directive opened.
        /// </summary>
        private void directive_Unloaded(object sender, RoutedEventArgs e) {
            _toolBox.Visibility = Visibility.Visible;
            brdUstKatman.Visibility = Visibility.Hidden;
            SaatiBaslat();
        }

        /// <summary>
        /// Testi bitir butonu tıklanınca
        /// </summary>
        private void btnTestiBitir_Click(object sender, RoutedEventArgs e) {
            TestiTamamla();
        }

        private void saatMouseDown_EventHandler(object sender, MouseButtonEventArgs e) {
            // Clicking the clock flips the pause flag. The timer keeps ticking, but timer_Tick
            // skips counting while paused, and the background and text colours swap to show which
            // state is on.
            _timerIsActive = !_timerIsActive;

            if (_timerIsActive) {
                brdSaatzemin.Background = new SolidColorBrush(Color.FromRgb(180, 200, 210));
                txtSure.Foreground = new SolidColorBrush(Color.FromRgb(70, 70, 70));
                return;
            }
            txtSure.Foreground = new SolidColorBrush(Color.FromRgb(180, 200, 210));
            brdSaatzemin.Background = new SolidColorBrush(Color.FromRgb(70, 70, 70));
        }

        /// <summary>
        /// Soru Göster
        /// </summary>
        /// <param name="soruIndeks">Gösterilecek sorunun indeksi</param>
        private void SoruGoster(int soruIndeks) {
            // Statuses come from _questionIndexNow and the text from soruIndeks, so callers keep
            // the two equal. The label is one-based: index 2 of 10 shows "3 / 10".
            SecenekleriAyarla();
            brdOrtaBolge.Child = new TrueFalseObject(_activityInfo.Answers[soruIndeks].QuestionText);
            _toolBox.SetPageNo((_questionIndexNow + 1) + " / " + _questionCount);
        }

        /// <summary>
        /// Seçenekleri yükle
        /// </summary>
        private void SecenekleriAyarla() {

            // Restores the look of the shared option controls for the statement now shown. If it
            // was answered, the chosen control is marked True or False against TrueAnswer and the
            // rest are set to Empty. An unanswered statement clears all of them.
            var answer = _activityInfo.Answers[_questionIndexNow];

            foreach (var secenek in _listSecenekKontroller) {
                if (answer.IsAnswered) {
                    if (secenek.Answer == answer.GivenAnswer) {
                        if (secenek.Answer == answer.TrueAnswer) {
                            secenek.SetStatus(AnswerResult.True);
                        }
                        else {
                            secenek.SetStatus(AnswerResult.False);
                        }
                    } else {
                        secenek.SetStatus(AnswerResult.Empty);
                    }

                } else {
                    secenek.SetStatus(AnswerResult.Empty);
                }
            }
        }

        /// <summary>
        /// JSON Dosyasından oku
        /// </summary>
        private bool XmlOku() {
            try {
                // The file name is fixed under the book's Data folder. A missing file throws into
                // the catch so the message carries the path, and any read or parse error also
                // returns false.
                var dosyaYolu = CommonService.Paths.BaseBookDirectory + @"Book\Data\ActivitiesDY.json";
                if (!File.Exists(dosyaYolu)) {
                    throw new Exception("Etkinlik xml dosyası eksik!\n" + dosyaYolu);
                }

                var fileContent = File.ReadAllText(dosyaYolu);
                _activityInfo = JsonConvert.DeserializeObject<TrueFalse>(fileContent);
                return true;
            } catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E287");
                return false;
            }
        }

        /// <summary>
        /// Testi Tamamla
        /// </summary>
        private void TestiTamamla() {

            try
            {
                // Can run before all statements are answered, via the finish button. Unanswered
                // statements then count in neither _true nor _false. Setting _testCompleted keeps
                // Loaded from restarting the stopped timer.
                _testCompleted = true;
                _timer.Stop();
                _timer.Enabled = false;

                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = Visibility.Visible;

                // txtSure.Text is passed as displayed, so the statistics get the formatted clock
                // rather than the second count.
                var istatistik = new Statistics(_activityInfo, _true, _false, txtSure.Text);
                istatistik.StatisticsClosed += istatistik_IstatistikKapatildi;

                brdUstKatman.Child = istatistik;
            }
            catch (Exception)
            {
                // If the statistics view cannot be built, the overlay is cleared and the toolbox
                // returned, so the activity stays usable.
                brdUstKatman.Child = null;
                _toolBox.Visibility = Visibility.Visible;
                brdUstKatman.Visibility = Visibility.Hidden;
            }
        }

        /// <summary>
        /// İstatistik sınıfından(UserControl) geri dönünce çağrılan method
        /// </summary>
        /// <param name="userControl"></param>
        private void istatistik_IstatistikKapatildi(UserControl userControl) {

            // The statistics view is removed from the overlay before the close event reaches this
            // control's owner, which gets this control as the argument.
            brdUstKatman.Child = null;
            _toolBox.Visibility = Visibility.Visible;
            brdUstKatman.Visibility = Visibility.Hidden;
            userControl = null;

            DogruYanlisEtkKapatildiEventHandler(this);
        }

        /// <summary>
        /// Raised with this control once the statistics view closes; it is the only close signal
        /// this activity raises.
        /// </summary>
        public event CloseObjectEventDelegate DogruYanlisEtkKapatildiEventHandler;

        #region YÖNERGE vs



        /// <summary>
        /// Seslİ yönerge butonu tıklanınca
        /// </summary>
        private void btnSesliYonerge_Click(object sender, RoutedEventArgs e) {
            try {
                // The path is the book folder plus the Sound name with ".mp3" appended. A missing
                // file is reported, and the overlay and toolbox are restored.
                var dosyaYolu = CommonService.Paths.BaseBookDirectory + @"Book\Sound\" + _activityInfo.Sound + ".mp3";

                if (!File.Exists(dosyaYolu))
                {
                    throw new Exception("Ses dosyası bulunamadı.\n" + _activityInfo.Sound + ".mp3");
                }

                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = Visibility.Visible;

                var soundPlayer = new SoundPlayer(dosyaYolu, true);
                // sesPlayer_Unloaded only restores the overlay and toolbox. Unlike
                // directive_Unloaded it leaves the clock alone, and the clock keeps running while
                // the sound plays.
                soundPlayer.Unloaded += sesPlayer_Unloaded;

                brdUstKatman.Child = soundPlayer;
            } catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E318");
                brdUstKatman.Visibility = Visibility.Hidden;
                _toolBox.Visibility = Visibility.Visible;
            }
        }

        private void sesPlayer_Unloaded(object sender, RoutedEventArgs e) {
            brdUstKatman.Visibility = Visibility.Hidden;
            _toolBox.Visibility = Visibility.Visible;
        }

        /// <summary>
        /// Resimli yönerge butonu tıklanınca
        /// </summary>
        private void btnResimliYonerge_Click(object sender, RoutedEventArgs e) {
            try {

                // Same pattern for the picture: a ".jpg" under ActivityImages is shown in a Poster
                // inside the overlay, and poster_Unloaded restores the toolbox when it closes.
                var dosyaYolu = CommonService.Paths.BaseBookDirectory + @"Book\Images\ActivityImages\" + _activityInfo.Image + ".jpg";

                if (!File.Exists(dosyaYolu)) {
                    throw new Exception("Resim dosyası bulunamadı.\n" + _activityInfo.Image + ".jpg");
                }

                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = Visibility.Visible;

                var poster = new Poster(dosyaYolu, false);
                poster.Unloaded += poster_Unloaded;

                brdUstKatman.Child = poster;

            } catch (Exception ex) {
                CommonService.ShowMessage(ex.Message, "", "E319");
                brdUstKatman.Visibility = Visibility.Hidden;
                _toolBox.Visibility = Visibility.Visible;
            }
        }

        private void poster_Unloaded(object sender, RoutedEventArgs e) {
            brdUstKatman.Visibility = Visibility.Hidden;
            _toolBox.Visibility = Visibility.Visible;
        }
        #endregion

    }
}
