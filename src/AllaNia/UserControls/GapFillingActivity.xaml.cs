/*
 * Runs a gap-filling exercise as a WPF control. XmlOku reads a JSON activity file, and
 * ExtractBdMetin splits each question string on "::" into visible words and hidden gap entries,
 * which are appended to _etkinlikInfo.Answers. On Loaded the control sizes its layout, fills the
 * pop-up word menu and builds one row of Word controls per question; hidden entries become dotted
 * red gaps kept in _listGizliKelimeler. For the "SSB" and "KSB" types it also lines up draggable
 * answer words in a left column, then starts a one-second clock. Answers arrive by drag and drop
 * through the static Tasi state ("SSB", "KSB"), by menu choice ("SCB", "KCB") or by typing into an
 * overlay TextBox ("BD"); each path updates the shared _dogru and _yanlis counters and the
 * Answered flags. TestiTamamla stops the clock and shows a Statistics panel in the brdUstKatman
 * overlay, and closing that panel raises BoslukDoldurmaEtkKapatildiEventHandler.
 */
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using AllaNia.Core.UserControls;
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using AllaNia.Core.Helpers;
using Colors = System.Windows.Media.Colors;


namespace AllaNia.UserControls
{
    public partial class GapFillingActivity : UserControl
    {
        #region Üye değişkenleri
        /// <summary>
        /// Number of question strings read by XmlOku. It stays 0 when the file has no questions,
        /// and SorulariGoster then builds no rows.
        /// </summary>
        private int _soruSayisi;
        /// <summary>
        /// Correct and wrong answer tallies. The drag, menu and keyboard handlers increase them,
        /// and TestiTamamla passes them to Statistics.
        /// </summary>
        private int _dogru;
        private int _yanlis;

        /// <summary>
        /// Replaced by the deserialized activity in XmlOku; if reading fails before that, it stays
        /// this empty instance.
        /// </summary>
        private GapFilling _etkinlikInfo = new GapFilling();
        private const uint WmSyscommand = 0x0112;
        private const uint ScRestore = 0xF120;
        private Process _osk;
        private readonly ActivitySource _eleman;
        /// <summary>
        /// Seeded from the current millisecond and used only for each parsed entry's
        /// RandomOrderValue, which sets the shuffled order of both the menu and the drag column.
        /// </summary>
        private readonly Random _rnd = new Random(DateTime.Now.Millisecond);

        // Renkler
        private readonly SolidColorBrush _renkKirmizi = new SolidColorBrush(Color.FromRgb(244, 44, 44));
        /// <summary>
        /// Green marks correct answers, the red brush above marks wrong ones, and blue marks the
        /// draggable answer words.
        /// </summary>
        private readonly SolidColorBrush _renkYesil = new SolidColorBrush(Color.FromRgb(111, 177, 44));
        private readonly SolidColorBrush _renkMavi = new SolidColorBrush(Color.FromRgb(24, 124, 242));

        /// <summary>
        /// The gap last clicked. menu_KelimeSecildi and tbBoslukDoldurKlavye_KeyDown write their
        /// result into it, so kelime_MouseDown must have set it first.
        /// </summary>
        private Word _tiklananKelime;
        private readonly System.Windows.Forms.Timer _timer = new System.Windows.Forms.Timer();
        /// <summary>
        /// Set by TestiTamamla; once true, the drag handlers ignore every press, move and release.
        /// </summary>
        private bool _testTamamlandi;
        /// <summary>
        /// Set true when the menu first opens. From then on, each mouse press that reaches the
        /// control hides the menu.
        /// </summary>
        private bool _menuAcik;
        /// <summary>
        /// Seconds counted by timer_Tick, only while _saatAktif is true.
        /// </summary>
        private int _gecenSure;
        private bool _saatAktif;
        /// <summary>
        /// Gap Word controls in sentence order, filled by SorulariGoster.
        /// GetUzerineBiraklikanKelime hit-tests drops against this list.
        /// </summary>
        private readonly List<Word> _listGizliKelimeler = new List<Word>();
        /// <summary>
        /// One picker shared by all gaps. It holds every hidden answer of every question.
        /// </summary>
        private readonly MenuSubItem _menu = new MenuSubItem();
        /// <summary>
        /// The single typing box for "BD" gaps. kelime_MouseDown replaces it; it is removed when an
        /// answer is submitted or when the test finishes.
        /// </summary>
        private TextBox _tbBoslukDoldurKlavye;
        private readonly ToolBox _toolBox;

        /// <summary>
        /// Drag state. Its fields are static, so every instance of this control shares them.
        /// mouseIlkKonum is the pointer position at the press, relative to this control. top0 and
        /// left0 hold the word's Canvas position at the press, and "KSB" snaps a wrong word back
        /// there.
        /// </summary>
        struct Tasi
        {
            public static bool tasiniyor;
            public static Point mouseIlkKonum;
            public static double top0;
            public static double left0;
            public static Word tasinanKelime;
        }

        #endregion


        #region Kurucu ve olaylar

        /// <summary>
        /// Hooks the mouse and Loaded handlers, then loads the data. A load failure is reported by
        /// XmlOku and again here under E324. The exception is swallowed, so the control is still
        /// created, just with no questions.
        /// </summary>
        public GapFillingActivity(ActivitySource elemanTag, ToolBox toolPalet)
        {
            try
            {
                InitializeComponent();

                _eleman = elemanTag;

                Loaded += etkBoslukDoldurma_Loaded;
                MouseDown += etkBoslukDoldurma_MouseDown;
                MouseUp += etkBoslukDoldurma_MouseUp;
                MouseMove += etkBoslukDoldurma_MouseMove;

                _toolBox = toolPalet;

                if (!XmlOku())
                {
                    throw new Exception("XML okuma hatası.\nBoşluk doldurma bilgilerine ulaşılamadı!");
                }
            }
            catch (Exception exc)
            {
                CommonService.ShowMessage(exc.Message, "", "E324");
            }
        }

        private void EkranKlavyesiniAc()
        {
            ScreenKeyboardHelper.Open();
        }


        /// <summary>
        /// Moves the dragged word by the pointer's offset since the press. With top0 100, a press
        /// at Y 50 and the pointer now at Y 80, the new top is 100 - 50 + 80 = 130.
        /// </summary>
        private void etkBoslukDoldurma_MouseMove(object sender, MouseEventArgs e)
        {
            if (!Tasi.tasiniyor || _testTamamlandi) return;

            var point = e.GetPosition(this);

            Canvas.SetTop(Tasi.tasinanKelime, Tasi.top0 - Tasi.mouseIlkKonum.Y + point.Y);
            Canvas.SetLeft(Tasi.tasinanKelime, Tasi.left0 - Tasi.mouseIlkKonum.X + point.X);
        }

        /// <summary>
        /// Ends a drag and judges the drop. Only "SSB" and "KSB" are scored; for any other type the
        /// drag simply stops.
        /// </summary>
        private void etkBoslukDoldurma_MouseUp(object sender, MouseButtonEventArgs e)
        {
            if (!Tasi.tasiniyor || _testTamamlandi) return;

            if (Tasi.tasinanKelime == null) return;

            Tasi.tasiniyor = false;

            // The drag flag is already cleared above, so for other types the word stays where it
            // was released.
            if (_eleman.Type != "SSB" && _eleman.Type != "KSB") return;

            // Taşınanın WordTag'ını al (sürekli aynı nesneye erişmemek için)
            var tagTasinan = Tasi.tasinanKelime.WordTag;

            // Üzerine bırakılan kelime (null olabilir)
            var uzerineBirakilanKelime = GetUzerineBiraklikanKelime();

            // ---------- Aynı kutucuğa birden fazla kez takılmayı engelle ----------
            if (uzerineBirakilanKelime == null || uzerineBirakilanKelime.WordTag.Answered)
            {
                // When the release is not over an open gap, the word stays where it was dropped
                // and nothing is counted.
                return; // cevabı verilmiş bir kutudur, müdahale etme
            }

            // ---------- Doğru eşleşme ----------
            if (uzerineBirakilanKelime.WordTag.Text == tagTasinan.Text)
            {
                // Matching is by text, so when two gaps hold the same word, either one accepts it.
                _dogru++;

                // Taşınan kelimeyi gizle (böylece sırayla tekrar taşınamaz)
                Tasi.tasinanKelime.Visibility = Visibility.Hidden;

                // Üzerine bırakılanı doldur
                uzerineBirakilanKelime.WordTag.Answered = true;
                uzerineBirakilanKelime.Text = uzerineBirakilanKelime.WordTag.Text;
                uzerineBirakilanKelime.txtMetin.Foreground = _renkYesil;
                uzerineBirakilanKelime.Esne();

                Tasi.tasinanKelime = null;
            }
            else
            {
                // ---------- Yanlış eşleşme ----------
                _yanlis++;

                // "KSB" leaves the gap open and counts one wrong attempt per failed drop, so a
                // single gap can gather several wrong counts before it is filled.
                if (_eleman.Type == "KSB")
                {
                    // Klasik Sürükle-Bırak: bırakılan kelimeyi eski konumuna geri döndür
                    uzerineBirakilanKelime.Esne();
                    Canvas.SetLeft(Tasi.tasinanKelime, Tasi.left0);
                    Canvas.SetTop(Tasi.tasinanKelime, Tasi.top0);
                    Tasi.tasinanKelime = null;
                }
                else
                {
                    // SSB: Yanlış cevapta bile boşluk doldurulsun (yanlış olarak)
                    Tasi.tasinanKelime.Visibility = Visibility.Hidden;

                    // ÖNEMLİ: Bu cevap artık "verildi" say — tekrar seçilmesin
                    uzerineBirakilanKelime.WordTag.Answered = true;

                    // Bırakılan kelimeyi kırmızı ile göster, doğru cevabı ekle
                    uzerineBirakilanKelime.Text = Tasi.tasinanKelime.WordTag.Text;
                    uzerineBirakilanKelime.ShowLine = true;
                    uzerineBirakilanKelime.txtMetin.Foreground = _renkKirmizi;
                    uzerineBirakilanKelime.AddTrueAnswer(uzerineBirakilanKelime.WordTag.Text);
                    uzerineBirakilanKelime.Esne();

                    Tasi.tasinanKelime = null;
                }
            }

            Tasi.tasinanKelime = null;

            // Tüm gizlenmiş boşluklar doldurulmuşsa testi tamamla
            if (!_etkinlikInfo.Answers.Any(x => !x.Answered && x.IsHidden))
            {
                // The check covers every hidden entry of every question. A "KSB" gap never becomes
                // Answered from a wrong drop, so it keeps the test open until the right word lands
                // on it.
                TestiTamamla();
            }
        }


        /// <summary>
        /// Any press that reaches the control closes an open menu. kelime_MouseDown marks presses
        /// on a gap as handled, so they never get here and can't close the menu they just opened.
        /// </summary>
        private void etkBoslukDoldurma_MouseDown(object sender, MouseButtonEventArgs e)
        {
            if (!_menuAcik) return;

            _menu.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Counts in one-second ticks on a Windows Forms timer. The Tick handler is added after
        /// Start, which still catches the first tick because ticks arrive later through the message
        /// loop.
        /// </summary>
        private void SaatiBaslat()
        {
            _saatAktif = true;

            _timer.Interval = 1000;
            _timer.Enabled = true;

            _timer.Start();
            _timer.Tick += timer_Tick;

        }

        /// <summary>
        /// Pausing through the clock only stops the counting; the timer keeps ticking. For example,
        /// 3725 seconds shows as 01:02:05.
        /// </summary>
        private void timer_Tick(object sender, EventArgs e)
        {
            if (!_timer.Enabled || !_saatAktif) return;

            _gecenSure++;
            TimeSpan t = new TimeSpan(0, 0, _gecenSure);
            txtSure.Text = string.Format("{0}:{1}:{2}", t.Hours.ToString("D2"), t.Minutes.ToString("D2"), t.Seconds.ToString("D2"));
        }
        /// <summary>
        /// Returns the first gap in _listGizliKelimeler whose Rectangle overlaps the dragged word's
        /// Rectangle. If the word overlaps two gaps, the one earlier in sentence order wins.
        /// Returns null when there are no gaps or no drag, or after showing E335 on an error.
        /// </summary>
        private Word GetUzerineBiraklikanKelime()
        {
            try
            {
                if (_listGizliKelimeler == null || _listGizliKelimeler.Count == 0 || Tasi.tasinanKelime == null)
                {
                    return null;
                }

                foreach (Word eleman in _listGizliKelimeler)
                {
                    if (eleman == Tasi.tasinanKelime) continue;

                    if (Tasi.tasinanKelime.Rectangle.IntersectsWith(eleman.Rectangle)) return eleman;
                }
                return null;
            }
            catch (Exception exc)
            {
                CommonService.ShowMessage(exc.Message, "", "E335");
                return null;
            }
        }

        /// <summary>
        /// Reads ActualWidth and ActualHeight, so it only gives real sizes after layout, which is
        /// why Loaded calls it. For drag types the sentences take the right 70%: on a 1000-wide
        /// canvas they start at x 300 and are 700 wide, leaving room for the 260-wide word column.
        /// </summary>
        private void EkraniAyarla()
        {
            stackCumleler.Height = icCanvas.ActualHeight;

            if (_eleman.Type == "SSB" || _eleman.Type == "KSB")
            {
                stackCumleler.Width = icCanvas.ActualWidth * 0.7;
                Canvas.SetLeft(stackCumleler, 0.3 * icCanvas.ActualWidth);
            }
            else
            {
                stackCumleler.Width = icCanvas.ActualWidth;
            }

        }

        /// <summary>
        /// Order matters here. Layout sizes come first because the rows and drag words scale from
        /// icCanvas, and SorulariGoster must fill _listGizliKelimeler before any drop can be
        /// judged.
        /// </summary>
        private void etkBoslukDoldurma_Loaded(object sender, RoutedEventArgs e)
        {
            EkraniAyarla();
            AcilirMenuDoldur();
            AppSettingsModel.SetBg(brdtestTool);

            _menu.Visibility = Visibility.Hidden;
            _menu.KelimeSecildi += menu_KelimeSecildi;
            _menu.VerticalAlignment = VerticalAlignment.Top;
            _menu.HorizontalAlignment = HorizontalAlignment.Left;
            grdMenu.Children.Add(_menu);

            // Instruction buttons with no image or sound name are removed from the layout.
            if (string.IsNullOrEmpty(_etkinlikInfo.Image))
            {
                btnResimliYonerge.Visibility = Visibility.Collapsed;
            }
            if (string.IsNullOrEmpty(_etkinlikInfo.Sound))
            {
                btnSesliYonerge.Visibility = Visibility.Collapsed;
            }

            SorulariGoster();

            if (_eleman.Type == "SSB" || _eleman.Type == "KSB")
            {
                SuruklemeKelimeleriniYerlestir();
            }

            SaatiBaslat();
        }

        /// <summary>
        /// Judges the menu pick for _tiklananKelime. It reads the choice from _menu.SelectedWord
        /// rather than from the argument, and it leaves already answered gaps alone.
        /// </summary>
        private void menu_KelimeSecildi(GapFillingType secilenKelime)
        {
            try
            {
                _menu.Visibility = Visibility.Hidden;
                var secilen = _menu.SelectedWord;
                if (_tiklananKelime.WordTag.Answered) return;

                _tiklananKelime.Esne();
                // A right pick fills the gap in green for either type. Only "SCB" records a wrong
                // pick: it shows the chosen word in red, adds the right answer and closes the gap.
                // For "KCB" a wrong pick changes nothing, so the gap can be tried again.
                if (secilen.Text == _tiklananKelime.WordTag.Text)
                {
                    _dogru++;
                    _tiklananKelime.Text = _tiklananKelime.WordTag.Text;
                    _tiklananKelime.SetColor(_renkYesil);
                    _tiklananKelime.WordTag.Answered = true;
                }
                else if (_eleman.Type == "SCB")
                {
                    _yanlis++;
                    _tiklananKelime.SetColor(_renkKirmizi);
                    _tiklananKelime.ShowLine = true;
                    _tiklananKelime.Text = secilen.Text;
                    _tiklananKelime.AddTrueAnswer(_tiklananKelime.WordTag.Text);
                    _tiklananKelime.WordTag.Answered = true;

                }

            }
            catch (Exception exc)
            {
                CommonService.ShowMessage(exc.Message, "", "E332");
            }
        }



        #endregion


        #region Metodlar

        /// <summary>
        /// Builds the left answer column for drag types: a border 26% of the canvas wide, then one
        /// blue Word per hidden entry in RandomOrderValue order.
        /// </summary>
        private void SuruklemeKelimeleriniYerlestir()
        {
            try
            {
                var brd = new Border
                {
                    Width = icCanvas.ActualWidth * 0.26,
                    Height = icCanvas.ActualHeight,
                    BorderBrush = new SolidColorBrush(System.Windows.Media.Color.FromRgb(150, 150, 150)),
                    BorderThickness = new Thickness(0, 0, 1, 0)
                };
                icCanvas.Children.Add(brd);

                // Uses the same scale as SorulariGoster, so a 660-high canvas gives size 30.
                double fSize = icCanvas.ActualHeight / 22;

                var liste = _etkinlikInfo.Answers.Where(x => x.IsHidden).OrderBy(x => x.RandomOrderValue).ToList();

                int yesayisi = -1;
                // Spreads the words evenly down the full height. A 600-high canvas with 4 words
                // gives a step of 150, so the tops are 15, 165, 315 and 465.
                int intKelimeY = (int)(icCanvas.ActualHeight / liste.Count());
                foreach (GapFillingType eleman in liste)
                {
                    yesayisi++;
                    var kelime = new Word(eleman, (int)fSize, disGrid);

                    kelime.SetColor(_renkMavi);
                    kelime.Text = eleman.Text;
                    kelime.Cursor = Cursors.Hand;
                    kelime.MouseDown += usrSurukleKelime_MouseDown;

                    Canvas.SetLeft(kelime, 15d);
                    Canvas.SetTop(kelime, yesayisi * intKelimeY + 15);
                    // Z-indexes from 300 up keep the dragged words above the sentence rows, and
                    // later words draw over earlier ones.
                    Panel.SetZIndex(kelime, 300 + yesayisi);
                    icCanvas.Children.Add(kelime);
                    kelime.Esne();
                }
            }
            catch (Exception exc)
            {
                CommonService.ShowMessage(exc.Message, "", "E333");
            }
        }

        /// <summary>
        /// Starts a drag unless one is already running or the test is over. It stores the start
        /// pointer and the Canvas position in Tasi for MouseMove and MouseUp.
        /// </summary>
        private void usrSurukleKelime_MouseDown(object sender, MouseButtonEventArgs e)
        {
            if (Tasi.tasiniyor || _testTamamlandi) return;

            // Drag words are built only from hidden entries, so they pass this check.
            if ((sender as Word).WordTag.IsHidden == false)
            {
                return;
            }

            Tasi.tasiniyor = true;
            Tasi.tasinanKelime = sender as Word;
            Tasi.mouseIlkKonum = new Point(e.GetPosition(this).X, e.GetPosition(this).Y);
            Tasi.top0 = Canvas.GetTop(sender as Word);
            Tasi.left0 = Canvas.GetLeft(sender as Word);
        }


        /// <summary>
        /// Loads every hidden answer of all questions into the menu, shuffled by RandomOrderValue.
        /// OrderBy is stable, so entries with equal values keep their Answers order.
        /// </summary>
        private void AcilirMenuDoldur()
        {
            var liste = _etkinlikInfo.Answers.Where(x => x.IsHidden).OrderBy(x => x.RandomOrderValue).ToList();

            _menu.Clear();
            foreach (GapFillingType eleman in liste)
            {
                _menu.Add(eleman);
            }
        }

        /// <summary>
        /// Builds one WrapPanel row per question: an arrow, then the question's entries in Answers
        /// order. Visible words appear as text and hidden ones as 28-dot red gaps.
        /// </summary>
        private void SorulariGoster()
        {
            try
            {
                // Picks one random color per call, so every arrow shares it. Next's upper bound is
                // exclusive, so red ranges 0–99, green 0–179 and blue 0–119.
                var rnd = new Random();
                byte R = (byte)rnd.Next(0, 100);
                byte G = (byte)rnd.Next(0, 180);
                byte B = (byte)rnd.Next(0, 120);
                // The font scales with the canvas: a 660-high canvas gives 30.
                int fSize = (int)(icCanvas.ActualHeight / 22);

                txtYonerge.FontSize = fSize;

                // A blank directive leaves the text block's existing text in place.
                if (_etkinlikInfo.Directive.Trim() != "")
                {
                    txtYonerge.Text = _etkinlikInfo.Directive;
                }

                for (int soruNo = 0; soruNo < _soruSayisi; soruNo++)
                {
                    var stCumle = new WrapPanel
                    {
                        Orientation = Orientation.Horizontal,
                        Margin = new Thickness(0, 0, 0, 2 * fSize)
                    };

                    #region Ok

                    var rightArrow = new RightArrowShape
                    {
                        path = { Fill = new SolidColorBrush(System.Windows.Media.Color.FromRgb(R, G, B)) },
                        Margin = new Thickness(0, 0, 10, 0),
                        VerticalAlignment = VerticalAlignment.Center,
                        Width = (fSize * 0.7),
                        Height = (fSize * 0.7)
                    };
                    stCumle.Children.Add(rightArrow);

                    #endregion


                    var sorular = _etkinlikInfo.Answers.Where(x => x.QuestionNumber == soruNo);
                    foreach (GapFillingType eleman in sorular)
                    {
                        if (eleman.IsHidden)
                        {
                            var kelime = new Word(eleman, fSize, disGrid)
                            {
                                Text = new string('.', 28),
                                Margin = new Thickness(0, 0, fSize / 4, 0)
                            };
                            kelime.SetColor(new SolidColorBrush(System.Windows.Media.Color.FromRgb(244, 44, 44)));
                            if (_eleman.Type == "SCB" || _eleman.Type == "KCB" || _eleman.Type == "BD")
                            {
                                kelime.Cursor = Cursors.Hand;
                            }

                            // Every gap gets the click handler whatever the type; kelime_MouseDown
                            // decides what a click does.
                            kelime.MouseDown += kelime_MouseDown;
                            kelime.VerticalAlignment = VerticalAlignment.Center;
                            _listGizliKelimeler.Add(kelime);
                            stCumle.Children.Add(kelime);
                        }
                        else
                        {
                            var kelime = new Word(eleman, fSize, disGrid)
                            {
                                Text = eleman.Text,
                                Margin = new Thickness(0, 0, fSize / 4, 0),
                                VerticalAlignment = VerticalAlignment.Center
                            };
                            stCumle.Children.Add(kelime);
                        }
                    }
                    stackCumleler.Children.Add(stCumle);
                }
            }
            catch (Exception exc)
            {
                CommonService.ShowMessage(exc.Message, "", "E329");
            }
        }

        /// <summary>
        /// Marks the press as handled so the control's MouseDown doesn't hide the menu opened here,
        /// and ignores answered gaps. "SCB" and "KCB" open the menu at the pointer within disGrid;
        /// "BD" lays a yellow TextBox over the gap.
        /// </summary>
        private void kelime_MouseDown(object sender, MouseButtonEventArgs e)
        {
            e.Handled = true;
            var tiklanan = sender as Word;
            if (tiklanan != null && tiklanan.WordTag.Answered) return;
            _tiklananKelime = tiklanan;

            if (_eleman.Type == "SCB" || _eleman.Type == "KCB")
            {
                _menuAcik = true;
                // konumlandırmak için pozisyonu al
                var point = e.GetPosition(disGrid);

                // menüyü konumlandır ve göster
                _menu.Margin = new Thickness(point.X, point.Y, 0, 0);
                _menu.Visibility = Visibility.Visible;
            }
            else if (_eleman.Type == "BD")
            {
                // Only one typing box exists at a time. Clicking another gap replaces it, and any
                // unfinished text is lost.
                if (_tbBoslukDoldurKlavye != null)
                {
                    disGrid.Children.Remove(_tbBoslukDoldurKlavye);
                }
                _tbBoslukDoldurKlavye = new TextBox();
                _tbBoslukDoldurKlavye.KeyDown += tbBoslukDoldurKlavye_KeyDown;
                // Width, font size and margin are taken from the gap so the box covers it. The
                // margin uses the gap's Rectangle as its top-left corner within disGrid.
                _tbBoslukDoldurKlavye.Width = _tiklananKelime.ActualWidth;
                _tbBoslukDoldurKlavye.Background = new SolidColorBrush(Colors.Yellow);
                var rect = _tiklananKelime.Rectangle;
                _tbBoslukDoldurKlavye.VerticalAlignment = VerticalAlignment.Top;
                _tbBoslukDoldurKlavye.HorizontalAlignment = HorizontalAlignment.Left;

                _tbBoslukDoldurKlavye.Margin = new Thickness(rect.X, rect.Y, 0, 0);

                Grid.SetRowSpan(_tbBoslukDoldurKlavye, 3);
                Grid.SetColumnSpan(_tbBoslukDoldurKlavye, 3);

                _tbBoslukDoldurKlavye.FontSize = _tiklananKelime.txtMetin.FontSize;
                _tbBoslukDoldurKlavye.Foreground = new SolidColorBrush(Colors.Red);
                disGrid.Children.Add(_tbBoslukDoldurKlavye);
                EkranKlavyesiniAc();
                _tbBoslukDoldurKlavye.Focus();
            }
        }

        /// <summary>
        /// Judges a typed answer, but only on Enter. Both sides are trimmed and upper-cased with
        /// the current culture, so "  okula " matches "OKULA". Blank input is ignored and the box
        /// stays open.
        /// </summary>
        private void tbBoslukDoldurKlavye_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key != Key.Return) return;

            var txtBox = sender as TextBox;
            var cevap = txtBox.Text.Trim().ToUpper();

            if (cevap == "")
            {
                return;
            }

            if (_tiklananKelime.WordTag.Text.Trim().ToUpper() == cevap)
            {
                _dogru++;
                disGrid.Children.Remove(txtBox);

                _tiklananKelime.WordTag.Answered = true;
                _tiklananKelime.Text = _tiklananKelime.WordTag.Text;
                _tiklananKelime.txtMetin.Foreground = _renkYesil;
                _tiklananKelime.Esne();
            }
            else
            {
                // A wrong answer also closes the gap. The typed text appears upper-cased in red,
                // with the right answer added.
                _yanlis++;
                disGrid.Children.Remove(txtBox);

                _tiklananKelime.WordTag.Answered = true;
                _tiklananKelime.Text = cevap;
                _tiklananKelime.txtMetin.Foreground = _renkKirmizi;
                _tiklananKelime.ShowLine = true;
                _tiklananKelime.AddTrueAnswer(_tiklananKelime.WordTag.Text);
                _tiklananKelime.Esne();
            }

            // Tüm gizlenmiş sorular cevaplanmışsa testi tamamla
            if (!_etkinlikInfo.Answers.Any(x => x.IsHidden && !x.Answered))
            {
                // Completion is checked over every hidden entry of every question, the same rule
                // as for drops.
                TestiTamamla();
            }
        }

        /// <summary>
        /// Reads ActivitiesBD.json under the book directory with Newtonsoft.Json. It appends each
        /// question's parsed entries to Answers, so entries stay grouped by question and in text
        /// order. On any failure, including a missing file, it shows E287 and returns false.
        /// </summary>
        private bool XmlOku()
        {
            try
            {
                var xmlDosya = CommonService.Paths.BaseBookDirectory + "Book\\Data\\ActivitiesBD.json";
                if (!File.Exists(xmlDosya))
                {
                    throw new Exception("Etkinlik xml dosyası eksik!\n" + xmlDosya);
                }

                var json = File.ReadAllText(xmlDosya);
                _etkinlikInfo = 
                    Newtonsoft.Json.JsonConvert.DeserializeObject<GapFilling>(json);

                // With no questions it returns true, and _soruSayisi stays 0.
                if (_etkinlikInfo.Questions.Count <= 0) return true;

                _soruSayisi = _etkinlikInfo.Questions.Count;

                for (int soruNo = 0; soruNo < _soruSayisi; soruNo++)
                {
                    var liste = ExtractBdMetin(_etkinlikInfo.Questions[soruNo], soruNo);
                    // A question that fails to parse is skipped, and the others still load.
                    if (liste == null) continue;
                    foreach (GapFillingType eleman in liste)
                    {
                        _etkinlikInfo.Answers.Add(eleman);
                    }
                }

                return true;
            }
            catch (Exception exc)
            {
                CommonService.ShowMessage(exc.Message, "", "E287");
                return false;
            }
        }

        /// <summary>
        /// Parses one question string. The segments between "::" markers alternate between plain
        /// text and gaps, and the first segment is plain unless the string begins with "::".
        /// Example: "Ali ::okula:: gitti" splits into "Ali ", "okula" and " gitti". That gives a
        /// visible "Ali" and an empty visible entry, a hidden "okula" with SpaceIndex 0, then
        /// another empty visible entry and "gitti".
        /// </summary>
        private List<GapFillingType> ExtractBdMetin(string metin, int soruNo)
        {
            try
            {
                metin = metin.Trim();
                var liste = new List<GapFillingType>();

                string[] separatorForSplit = { "::" };

                // RemoveEmptyEntries drops empty segments, so the alternation depends on the
                // remaining segments taking turns.
                var splitMetin = metin.Split(separatorForSplit, StringSplitOptions.RemoveEmptyEntries);

                bool boslukDurumu = true;

                if (metin.StartsWith(separatorForSplit[0]))
                {
                    boslukDurumu = false;
                }

                // Gaps are numbered from 0 within each question; every visible word gets
                // SpaceIndex 0.
                int boslukNo = -1;

                foreach (var eleman in splitMetin)
                {
                    boslukDurumu = !boslukDurumu;

                    if (boslukDurumu)
                    {
                        boslukNo++;

                        liste.Add(new GapFillingType
                        {
                            SpaceIndex = boslukNo,
                            IsHidden = true,
                            Text = eleman.Trim(),
                            Answered = false,
                            QuestionNumber = soruNo,
                            RandomOrderValue = _rnd.Next(0, 100000)

                        });
                    }
                    else
                    {
                        // Splitting on single spaces keeps the empty strings produced by doubled
                        // or edge spaces, and each one becomes a visible entry with empty text.
                        var splitKelimeler = eleman.Split(' ');
                        foreach (var kelime in splitKelimeler)
                        {
                            liste.Add(new GapFillingType
                            {
                                SpaceIndex = 0,
                                IsHidden = false,
                                Text = kelime.Trim(),
                                Answered = false,
                                QuestionNumber = soruNo,
                                RandomOrderValue = _rnd.Next(0, 100000)
                            });
                        }
                    }
                }

                return liste;
            }
            catch (Exception exc)
            {
                // Shows E326 and returns null, which XmlOku skips.
                CommonService.ShowError(exc.Message, "Hata", "E326", MessageBoxButton.OK, MessageBoxImage.Exclamation);
                return null;
            }
        }

        private void btnYonerge_Click(object sender, RoutedEventArgs e)
        {
            YonergeGoster();
        }

        /// <summary>
        /// Shows the directive in the overlay, or a default text when it is blank, and hides the
        /// toolbox until the Directive control unloads. The toolbox ends up Hidden, because the
        /// second assignment overrides Collapsed.
        /// </summary>
        private void YonergeGoster()
        {
            try
            {
                var yonergeMetni = _etkinlikInfo.Directive.Trim() == "" ? "Aşağıda verilen boşluklara uygun kelimeleri yerleştiriniz." : _etkinlikInfo.Directive.Trim();
                brdUstKatman.Visibility = Visibility.Visible;
                var directive = new Directive(yonergeMetni);
                _toolBox.Visibility = Visibility.Collapsed;
                directive.Unloaded += directive_Unloaded;
                _toolBox.Visibility = Visibility.Hidden;

                brdUstKatman.Child = directive;
            }
            catch (Exception)
            {
                _toolBox.Visibility = Visibility.Visible;
                brdUstKatman.Visibility = Visibility.Hidden;
            }
        }

        private void directive_Unloaded(object sender, RoutedEventArgs e)
        {
            _toolBox.Visibility = Visibility.Visible;
            brdUstKatman.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Plays Book\Sound\&lt;Sound&gt;.mp3 in the overlay. A missing file is reported as E343
        /// and the overlay and toolbox are restored; the player's Unloaded also restores them.
        /// </summary>
        private void btnSesliYonerge_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                var mp3Dosya = CommonService.Paths.BaseBookDirectory + "Book\\Sound\\" + _etkinlikInfo.Sound + ".mp3";
                if (!File.Exists(mp3Dosya))
                {
                    throw new Exception("Ses dosyası bulunamadı.\n" + _etkinlikInfo.Sound + ".mp3");
                }

                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = Visibility.Visible;
                var sesPlayer = new SoundPlayer(mp3Dosya, true);
                sesPlayer.Unloaded += sesPlayer_Unloaded;
                brdUstKatman.Child = sesPlayer;

                return;
            }
            catch (Exception exc)
            {
                CommonService.ShowMessage(exc.Message, "", "E343");
                brdUstKatman.Visibility = Visibility.Hidden;
                _toolBox.Visibility = Visibility.Visible;
            }
        }

        private void sesPlayer_Unloaded(object sender, RoutedEventArgs e)
        {
            brdUstKatman.Visibility = Visibility.Hidden;
            _toolBox.Visibility = Visibility.Visible;
        }

        /// <summary>
        /// Follows the same pattern for Book\Images\ActivityImages\&lt;Image&gt;.jpg, shown through
        /// Poster, with E344 on failure.
        /// </summary>
        private void btnResimliYonerge_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                var goruntuDosya = CommonService.Paths.BaseBookDirectory + "Book\\Images\\ActivityImages\\" + _etkinlikInfo.Image + ".jpg";
                if (!File.Exists(goruntuDosya))
                {
                    throw new Exception("Resim dosyası bulunamadı.\n" + _etkinlikInfo.Image + ".jpg");
                }

                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = Visibility.Visible;
                var poster = new Poster(goruntuDosya, false);
                poster.Unloaded += poster_Unloaded;
                brdUstKatman.Child = poster;

                return;
            }
            catch (Exception exc)
            {
                CommonService.ShowMessage(exc.Message, "", "E344");
                brdUstKatman.Visibility = Visibility.Hidden;
                _toolBox.Visibility = Visibility.Visible;
            }
        }

        private void poster_Unloaded(object sender, RoutedEventArgs e)
        {
            brdUstKatman.Visibility = Visibility.Hidden;
            _toolBox.Visibility = Visibility.Visible;
        }

        private void btnTestiBitir_Click(object sender, RoutedEventArgs e)
        {
            TestiTamamla();
        }
        /// <summary>
        /// Ends the test, either from the finish button or after the last gap. It removes any
        /// typing box, sets _testTamamlandi to stop drags, stops the clock, and shows Statistics
        /// with the counts and the clock text as displayed. Each call builds a new panel.
        /// </summary>
        private void TestiTamamla()
        {
            try
            {
                if (_tbBoslukDoldurKlavye != null)
                {
                    disGrid.Children.Remove(_tbBoslukDoldurKlavye);
                }

                _testTamamlandi = true;
                _timer.Stop();
                _timer.Enabled = false;


                _toolBox.Visibility = Visibility.Hidden;
                brdUstKatman.Visibility = Visibility.Visible;
                var istatistik = new Statistics(_etkinlikInfo, _dogru, _yanlis, txtSure.Text);
                istatistik.StatisticsClosed += istatistik_IstatistikKapatildi;
                brdUstKatman.Child = istatistik;

            }
            catch (Exception)
            {
                brdUstKatman.Child = null;
                _toolBox.Visibility = Visibility.Visible;
                brdUstKatman.Visibility = Visibility.Hidden;
            }
        }

        /// <summary>
        /// Clears the overlay, restores the toolbox and raises the close event with this control as
        /// the argument.
        /// </summary>
        private void istatistik_IstatistikKapatildi(UserControl userControl)
        {
            brdUstKatman.Child = null;
            _toolBox.Visibility = Visibility.Visible;
            brdUstKatman.Visibility = Visibility.Hidden;
            userControl = null;
            BoslukDoldurmaEtkKapatildiEventHandler.Invoke(this);
        }

        public event CloseObjectEventDelegate BoslukDoldurmaEtkKapatildiEventHandler;

        /// <summary>
        /// A click on the clock pauses or resumes counting. The colors swap, so a paused clock
        /// shows light text on a dark background.
        /// </summary>
        private void saatMouseDown_EventHandler(object sender, MouseButtonEventArgs e)
        {
            _saatAktif = !_saatAktif;
            if (_saatAktif)
            {
                brdSaatzemin.Background = new SolidColorBrush(System.Windows.Media.Color.FromRgb(180, 200, 210));
                txtSure.Foreground = new SolidColorBrush(System.Windows.Media.Color.FromRgb(70, 70, 70));

            }
            else
            {
                txtSure.Foreground = new SolidColorBrush(System.Windows.Media.Color.FromRgb(180, 200, 210));
                brdSaatzemin.Background = new SolidColorBrush(System.Windows.Media.Color.FromRgb(70, 70, 70));
            }
        }

        #endregion
    }
}
