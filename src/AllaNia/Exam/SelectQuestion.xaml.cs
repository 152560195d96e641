/*
 * Lets the user build an exam by dragging question thumbnails from a paged wrap panel onto a
 * free-form canvas, arranging them there, and then saving or printing them. Pressing a draggable
 * thumbnail creates a floating drag copy whose state is kept in the T fields. Releasing it to the
 * right of the canvas's left edge puts a smaller SelectedQuestion on the canvas and adds its info
 * to SelectedQuestions. Controls already on the canvas are dragged using the T2 fields, and every
 * add, move or removal renumbers them all in top-to-bottom, left-to-right order. On load, the
 * questions already stored for the exam are placed first, then the page size is computed and the
 * first page of Questions is shown, so Exam and Questions must be set before the window loads.
 */
using System;
using System.Linq;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using AllaNia.Exam.Models;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System.Windows.Threading;
using System.IO;
using System.Text;

namespace AllaNia.Exam
{
    /// <summary>
    /// Interaction logic for SelectQuestion.xaml
    /// </summary>
    public partial class SelectQuestion
    {
        /// <summary>
        /// Last count produced by renumbering or loading; the save button writes it into the exam's
        /// QuestionCount.
        /// </summary>
        private int _totalSelectedQuestionCount = 0;
        /// <summary>
        /// Scale applied to controls placed on the canvas, so each one is 216 by 168 against the
        /// 270 by 210 thumbnail size.
        /// </summary>
        private const double SecilenThumbEbatFactor = 0.8;

        /// <summary>
        /// Drag state for a thumbnail being carried from the wrap panel. Because the fields are
        /// static, every SelectQuestion instance shares them.
        /// </summary>
        private struct T
        {
            public static bool moving;
            /// <summary>
            /// Top-left margin of the drag copy, in mainGrid coordinates, when the drag began.
            /// </summary>
            public static Point firstPositon;
            /// <summary>
            /// Cursor position in mainGrid when the drag began; the mouse-move handler offsets the
            /// start margin by the cursor's movement from this point.
            /// </summary>
            public static Point mouseFirstPosition;
            public static ExamQuestionThumb sourceThumb;
        }

        /// <summary>
        /// Drag state for a control being repositioned inside the canvas; like T, its fields are
        /// static and shared.
        /// </summary>
        private struct T2
        {
            public static bool moving;
            public static Point firstPositon;
            public static Point mouseFirstPosition;
            public static SelectedQuestion movingElement = null;
        }

        /// <summary>
        /// Only X is read in this file: the mouse-up handler compares the drag copy's centre with
        /// it to decide whether the copy was dropped on the canvas. The width and height come from
        /// the window itself.
        /// </summary>
        public Rect RectSelectedCanvas
        {
            get
            {
                // Converts the canvas origin into mainGrid coordinates, the same space the drag
                // copy moves in.
                Point originatedP = canvasSecilenSorular.TranslatePoint(new Point(0, 0), mainGrid);
                return new Rect(originatedP.X, originatedP.Y, ActualWidth, ActualHeight);
            }
        }

        /// <summary>
        /// Page count and zero-based index of the page currently shown in the wrap panel.
        /// </summary>
        private int _totalPageCount = 0, _indexNow = 0;
        private readonly List<Question> _bookQuestions;
        private readonly string _className;
        /// <summary>
        /// Default page size, replaced on load by the number of full-size thumbnails that fit the
        /// panel area.
        /// </summary>
        int _qustionPerPage = 20;
        /// <summary>
        /// Full thumbnail size, used for the wrap panel items and the drag copy; canvas controls
        /// use it scaled by SecilenThumbEbatFactor.
        /// </summary>
        Size _questionDimensions = new Size { Height = 210, Width = 270 };

        DragThumb _dragThumb;

        ExamClass _t3;
        /// <summary>
        /// Setting the exam immediately shows its stored question count and its upper-cased name in
        /// the header.
        /// </summary>
        public ExamClass Exam
        {
            get
            {
                return _t3;
            }
            set
            {
                _t3 = value;
                txtSoruSayisi.Text = _t3.QuestionCount.ToString();
                txtSinavAdi.Text = _t3.ExamName.ToUpper();
            }
        }



        public List<Question> Questions { get; set; }

        public List<ExamQuestionInfo> SelectedQuestions { get; set; }

        /// <summary>
        /// The book question list and class name are kept only so the filter and selector windows
        /// can be reopened with them.
        /// </summary>
        public SelectQuestion(List<Question> bookQuestions, string className)
        {
            InitializeComponent();
            this._bookQuestions = bookQuestions;
            this._className = className;

            Loaded += frmSoruSec_Loaded;
            MouseUp += frmSoruSec_MouseUp;
            MouseMove += frmSoruSec_MouseMove;
        }

        /// <summary>
        /// Follows the cursor for whichever drag is active. A thumbnail drag moves the copy by
        /// margin within mainGrid, while a canvas drag sets Canvas.Left and Canvas.Top. Each new
        /// position is the start position plus the cursor's movement since the press.
        /// </summary>
        private void frmSoruSec_MouseMove(object sender, MouseEventArgs e)
        {
            if (T.moving)
            {
                Point mousePosition2 = e.GetPosition(mainGrid);

                _dragThumb.Margin = new Thickness(
                                                  T.firstPositon.X + mousePosition2.X - T.mouseFirstPosition.X,
                                                  T.firstPositon.Y + mousePosition2.Y - T.mouseFirstPosition.Y,
                                                  0,
                                                  0);
            }
            else if (T2.moving)
            {
                Point mousePositionSelected = e.GetPosition(canvasSecilenSorular);

                var nextX = T2.firstPositon.X + mousePositionSelected.X - T2.mouseFirstPosition.X;
                var nextY = T2.firstPositon.Y + mousePositionSelected.Y - T2.mouseFirstPosition.Y;

                Canvas.SetLeft(T2.movingElement, nextX);
                Canvas.SetTop(T2.movingElement, nextY);
            }
        }

        /// <summary>
        /// Places the questions already saved for the exam on the canvas in a row-major grid.
        /// Returns without change when ExamManager yields null or an empty list, and shows any
        /// failure as a message.
        /// </summary>
        private void OncekiSorulariYukle()
        {
            try
            {
                List<ExamQuestionInfo> eqInfo = ExamManager.GetSinavinSorulari(Exam);

                if (eqInfo == null || !eqInfo.Any())
                    return;

                const double thumbEbatFactor = 0.8;
                var dimW = _questionDimensions.Width * thumbEbatFactor;
                var dimH = _questionDimensions.Height * thumbEbatFactor;
                // Number of scaled controls per row, with a 5-pixel left margin and 2-pixel gaps.
                // For example, on a 900-wide canvas (900 - 5) / 218 truncates to 4.
                int capacity = (int)((canvasSecilenSorular.ActualWidth - 5) / (dimW + 2));
                var sayac = 0;
                double nextTop = 5;

                _totalSelectedQuestionCount = 0;

                foreach (ExamQuestionInfo soruInfo in eqInfo)
                {
                    sayac++;

                    // Wraps to a new row once a row is full. With capacity 4, the fifth item
                    // returns to column 1 and nextTop grows from 5 to 175.
                    if (sayac > capacity)
                    {
                        sayac = 1;
                        nextTop += dimH + 2;
                    }

                    // Column positions run 5, 223, 441, 659 for columns 1 to 4 when dimW is 216.
                    double nextLeft = 5 + (sayac - 1) * (dimW + 2);
                    SecilenSoruYerlestir(soruInfo, nextTop, nextLeft);
                    _totalSelectedQuestionCount = SelectedQuestions.Count;
                }

                txtSoruSayisi.Text = _totalSelectedQuestionCount.ToString();

            }
            catch (Exception x)
            {
                CommonService.ShowMessage(x.Message, "", "A191");
            }
        }

        /// <summary>
        /// Creates the canvas control for one question, wires its remove, zoom and drag handlers,
        /// and records its info in SelectedQuestions, creating the list on first use. The counter
        /// text and all numbering are then refreshed.
        /// </summary>
        private void SecilenSoruYerlestir(ExamQuestionInfo soruInfo, double top, double left)
        {
            var selQ = new SelectedQuestion(soruInfo);
            selQ.Width = _questionDimensions.Width * SecilenThumbEbatFactor;
            selQ.Height = _questionDimensions.Height * SecilenThumbEbatFactor;
            selQ.btnSeciliSoruIptalEt.Click += btnSeciliSoruIptalEt_Click;
            selQ.btnZoom.Click += btnZoom_Click;
            selQ.MouseDown += secilmisSoru_MouseDown;

            Canvas.SetTop(selQ, top);
            Canvas.SetLeft(selQ, left);

            canvasSecilenSorular.Children.Add(selQ);

            if (SelectedQuestions == null)
                SelectedQuestions = new List<ExamQuestionInfo>();

            SelectedQuestions.Add(soruInfo);

            int soruSayisi = SelectedQuestions.Count;
            txtSoruSayisi.Text = soruSayisi.ToString();
            SecilmisSorulariNumaralandir();

            //3 sorulu satırlardan sonra sorulari hizala
            if (soruSayisi > 0 && soruSayisi % 3 == 0)
            {
                SorulariHizala();
            }
        }


        /// <summary>
        /// Ends whichever drag is active. The thumbnail branch decides on drop and always discards
        /// the drag copy. The canvas branch pulls the control back inside the canvas edges and
        /// renumbers.
        /// </summary>
        private void frmSoruSec_MouseUp(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (T.moving)
                {
                    T.moving = false;

                    double cnx = this._dragThumb.CeenterRegion.X;
                    double brx = this.RectSelectedCanvas.X;
                    // Counts as a drop only when the copy's centre lies right of the canvas's left
                    // edge; otherwise the copy is discarded and the source thumbnail stays usable.
                    if (cnx > brx)
                    {
                        ExamQuestionInfo soruInfo = _dragThumb.QuestionInfo;
                        soruInfo.CanDraggable = true;
                        soruInfo.IsUsed = true;
                        // Page number and pixel size come from the source thumbnail and are stored
                        // on the info that goes onto the canvas.
                        soruInfo.PageNoReceivedTest = T.sourceThumb.QuestionInfo.PageNoReceivedTest;
                        soruInfo.QuestionPixelHeight = (int)T.sourceThumb.SoruPixelEbatlar.Height;
                        soruInfo.QuestionPixelWidth = (int)T.sourceThumb.SoruPixelEbatlar.Width;

                        Point p = _dragThumb.TranslatePoint(new Point(0, 0), canvasSecilenSorular);
                        double x, y;
                        // Clamps the drop point to at least 1 pixel from the canvas's left and top
                        // edges.
                        x = Math.Max(1, p.X);
                        y = Math.Max(1, p.Y);

                        // Pulls the control back when its right edge, measured with the full
                        // thumbnail width, would pass the canvas width.
                        if (x + _questionDimensions.Width > canvasSecilenSorular.ActualWidth)
                        {
                            x = canvasSecilenSorular.ActualWidth - 1 - _questionDimensions.Width;
                        }

                        SecilenSoruYerlestir(soruInfo, y, x);

                        // Disables the source thumbnail so the same question cannot be dropped
                        // twice while it stays on the canvas.
                        T.sourceThumb.QuestionInfo.CanDraggable = false;
                        T.sourceThumb.QuestionInfo.IsUsed = true;
                        T.sourceThumb.SetKullanildiIsaret(true);
                        T.sourceThumb = null;
                    }

                    if (_dragThumb != null)
                        mainGrid.Children.Remove(_dragThumb);
                    _dragThumb = null;
                }

                if (T2.moving)
                {
                    T2.moving = false;
                    // Undoes the 0.7 opacity set when the drag started.
                    T2.movingElement.Opacity = 1;

                    var pos = T2.movingElement.TranslatePoint(new Point(0, 0), canvasSecilenSorular);
                    var isChanged = false;
                    var x = pos.X;
                    var y = pos.Y;

                    // Positions are only rewritten when a clamp applied; otherwise the control
                    // stays where the mouse-move handler left it.
                    if (pos.X < 1)
                    {
                        isChanged = true;
                        x = 1;
                    }

                    // Uses the scaled width here because the canvas control is smaller than a
                    // thumbnail.
                    if (x + _questionDimensions.Width * SecilenThumbEbatFactor > canvasSecilenSorular.ActualWidth)
                    {
                        isChanged = true;
                        x = canvasSecilenSorular.ActualWidth - 1 - _questionDimensions.Width * SecilenThumbEbatFactor;
                    }

                    if (pos.Y < 1)
                    {
                        y = 1;
                        isChanged = true;
                    }

                    if (isChanged)
                    {
                        Canvas.SetTop(T2.movingElement, y);
                        Canvas.SetLeft(T2.movingElement, x);
                    }

                    T2.movingElement = null;
                    SecilmisSorulariNumaralandir();
                }
            }
            catch (Exception x)
            {
                CommonService.ShowMessage(x.Message, "", "A159");
            }
        }

        /// <summary>
        /// Assigns numbers 1..n to the canvas controls in reading order and copies each number to
        /// the matching entry in SelectedQuestions. A control with no matching entry raises an
        /// exception, which is shown as a message.
        /// </summary>
        private void SecilmisSorulariNumaralandir()
        {
            try
            {

                // Invoking an empty delegate at Background priority returns only after queued
                // higher-priority work such as layout has run, so the positions read below reflect
                // controls that were just added or moved.
                Application.Current.Dispatcher.Invoke(DispatcherPriority.Background, new Action(delegate
                {
                }));

                var ssqList = new List<SortSelecetedQuestion>();

                foreach (SelectedQuestion ctrl in this.canvasSecilenSorular.Children)
                {
                    Point p = ctrl.TranslatePoint(new Point(0, 0), canvasSecilenSorular);
                    ssqList.Add(new SortSelecetedQuestion
                    {
                        QuestionControl = ctrl,
                        OrderValue = p.Y * canvasSecilenSorular.ActualHeight + p.X
                    });
                }

                var orderedQ = ssqList.OrderBy(x => x.OrderValue).ToList();

                int i = 0;
                foreach (var item in orderedQ)
                {
                    i++;
                    item.QuestionControl.NewQuestionNo = i;

                    var q = SelectedQuestions.FirstOrDefault(x => x.QuestionId == item.QuestionControl.ExamQuestionInfo.QuestionId);

                    if (q == null)
                        throw new Exception("Soru, listede bulunamadı!");

                    q.QuestionNoNewTest = i;
                    q.TemporaryQuestionNo = q.QuestionNoNewTest;
                }

                // The total becomes the number of canvas controls that were numbered.
                this._totalSelectedQuestionCount = i;
                this.txtSoruSayisi.Text = i.ToString();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A162");
            }
        }

        /// <summary>
        /// Starts repositioning a canvas control. A press while a move is already active is
        /// ignored.
        /// </summary>
        private void secilmisSoru_MouseDown(object sender, MouseButtonEventArgs e)
        {
            if (T2.moving)
                return;

            T2.movingElement = sender as SelectedQuestion;
            T2.moving = true;
            T2.mouseFirstPosition = e.GetPosition(canvasSecilenSorular);
            T2.firstPositon = new Point(Canvas.GetLeft((SelectedQuestion)sender),
                Canvas.GetTop((SelectedQuestion)sender));

            // Each press raises the counter, so the control grabbed last is drawn above every
            // earlier one.
            _zIndeksCounter++;
            Panel.SetZIndex(T2.movingElement, _zIndeksCounter);

            T2.movingElement.Opacity = .7;
        }

        /// <summary>
        /// Starting z-index for controls being dragged on the canvas; it only ever increases.
        /// </summary>
        int _zIndeksCounter = 250;

        /// <summary>
        /// Removes a question from the canvas. The remove button's Tag holds its SelectedQuestion
        /// control, and the question is matched by QuestionId.
        /// </summary>
        private void btnSeciliSoruIptalEt_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                Button btn = sender as Button;
                SelectedQuestion seciliSoruCtrl = btn.Tag as SelectedQuestion;

                ExamQuestionInfo nesne = SelectedQuestions.FirstOrDefault(x => x.QuestionId == seciliSoruCtrl.ExamQuestionInfo.QuestionId);
                if (nesne != null)
                    SelectedQuestions.Remove(nesne);

                // Only thumbnails on the current page are reset here. Other pages rebuild their
                // used state from SelectedQuestions when they are shown.
                foreach (ExamQuestionThumb eqThumb in wrpSorular.Children)
                {
                    if (eqThumb.QuestionInfo.QuestionId == seciliSoruCtrl.ExamQuestionInfo.QuestionId)
                    {
                        eqThumb.QuestionInfo.IsUsed = false;
                        eqThumb.QuestionInfo.CanDraggable = true;
                        eqThumb.SetKullanildiIsaret(false);
                        break;
                    }
                }

                canvasSecilenSorular.Children.Remove(seciliSoruCtrl);
                SecilmisSorulariNumaralandir();
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A160");
            }
        }

        /// <summary>
        /// Loading saved questions runs first, so SelectedQuestions is filled before the first page
        /// marks which thumbnails are already used.
        /// </summary>
        private void frmSoruSec_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                OncekiSorulariYukle();
                CalculateImgPerPage();

                if (Questions == null || Questions.Count() == 0)
                    throw new Exception("Listelenecek soru yok.");

                // Ceiling division. For example, 45 questions at 20 per page gives 45 / 20 = 2,
                // and since 40 < 45 the count becomes 3.
                _totalPageCount = Questions.Count() / _qustionPerPage;
                if (_qustionPerPage * _totalPageCount < Questions.Count())
                    _totalPageCount++;

                txtToplamSayfaSayisi.Text = _totalPageCount.ToString();
                txtSinavAdi.Text = Exam.ExamName.ToUpper();
                txtSoruSayisi.Text = "0";
                _indexNow = 0;

                if (_totalPageCount <= 0)
                    return;

                SorulariSayfala(_indexNow);
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A157");
            }
        }


        /// <summary>
        /// Sizes the wrap panel to its grid cell and fits as many full thumbnails, each with a
        /// 5-pixel margin, as whole columns times whole rows. For example, 1100 by 700 gives 4 by 3
        /// = 12. Falls back to 20 if the calculation throws.
        /// </summary>
        private void CalculateImgPerPage()
        {
            try
            {
                wrpSorular.Width = col0.ActualWidth;
                wrpSorular.Height = row2.ActualHeight;

                _qustionPerPage = (int)(col0.ActualWidth / (_questionDimensions.Width + 5)) * (int)(row2.ActualHeight / (_questionDimensions.Height + 5));
            }
            catch (Exception)
            {
                _qustionPerPage = 20;
            }

        }

        /// <summary>
        /// Rebuilds the wrap panel with the thumbnails for one zero-based page. Each thumbnail gets
        /// a fresh info object that is marked used when its QuestionId is already in
        /// SelectedQuestions.
        /// </summary>
        private void SorulariSayfala(int sayfaIndeks)
        {
            try
            {
                this.txtSayfaNo.Text = (sayfaIndeks + 1).ToString();

                if (wrpSorular.Children != null)
                    wrpSorular.Children.Clear();

                int soruBaslangicIndeksi = sayfaIndeks * _qustionPerPage;
                // The last index is clamped to the end of the list. With 12 per page, page 1
                // covers indexes 12 to 23, or fewer on the final page.
                int soruBitisIndeksi = Math.Min(Questions.Count() - 1, soruBaslangicIndeksi + _qustionPerPage - 1);

                for (int i = soruBaslangicIndeksi; i <= soruBitisIndeksi; i++)
                {
                    var eqThumb = new ExamQuestionThumb(mainGrid);
                    eqThumb.Width = _questionDimensions.Width;
                    eqThumb.Height = _questionDimensions.Height;
                    eqThumb.MouseDown += soruThumb_MouseDown;
                    eqThumb.btnZoom.Click += btnZoom_Click;

                    var q = Questions[i];

                    var eqInfo = new ExamQuestionInfo
                    {
                        QuestionId = q.QuestionId,
                        PageNoReceivedTest = q.Page,
                        QuestionNoReceivedTest = q.QuestionNo,
                        TestNoReceivedTest = q.TestNo,
                        CanDraggable = true,
                        IsUsed = false,
                        Answer = q.Answer
                    };

                    if (SelectedQuestions?.FirstOrDefault(x => x.QuestionId == q.QuestionId) != null)
                    {
                        eqInfo.CanDraggable = false;
                        eqInfo.IsUsed = true;
                        eqThumb.SetKullanildiIsaret(true);
                    }

                    eqThumb.QuestionInfo = eqInfo;
                    eqThumb.Margin = new Thickness(5, 5, 0, 0);
                    wrpSorular.Children.Add(eqThumb);
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A156");
            }
        }

        /// <summary>
        /// The zoom button's Tag is expected to hold the question id as text.
        /// </summary>
        private void btnZoom_Click(object sender, RoutedEventArgs e)
        {
            var soruId = int.Parse((sender as Button).Tag.ToString());
            OnizlemeYerlestir(soruId);
        }

        /// <summary>
        /// Overlays a preview across the whole 3-column, 4-row grid; clicking the preview removes
        /// it.
        /// </summary>
        private void OnizlemeYerlestir(int soruId)
        {
            try
            {
                var onIzlemeCtrl = new QuestionPreview(soruId);
                onIzlemeCtrl.MouseDown += onIzleme_MouseDown;
                Grid.SetColumnSpan(onIzlemeCtrl, 3);
                Grid.SetRowSpan(onIzlemeCtrl, 4);

                mainGrid.Children.Add(onIzlemeCtrl);
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A161");
                return;
            }
        }

        private void onIzleme_MouseDown(object sender, MouseButtonEventArgs e)
        {
            mainGrid.Children.Remove(sender as QuestionPreview);
        }

        /// <summary>
        /// Starts dragging a thumbnail. A second press while a drag copy exists only cancels that
        /// drag.
        /// </summary>
        private void soruThumb_MouseDown(object sender, MouseButtonEventArgs e)
        {
            ExamQuestionThumb soruPrompt = sender as ExamQuestionThumb;

            if (!soruPrompt.QuestionInfo.CanDraggable)
                return;

            if (_dragThumb != null)
            {
                mainGrid.Children.Remove(_dragThumb);
                this._dragThumb = null;
                T.moving = false;
                return;
            }
            var nesne = soruPrompt.Rectangle;
            T.moving = true;

            _dragThumb = new DragThumb(soruPrompt.QuestionInfo, mainGrid);
            Grid.SetRowSpan(_dragThumb, 4);
            Grid.SetColumnSpan(_dragThumb, 3);
            _dragThumb.VerticalAlignment = VerticalAlignment.Top;
            _dragThumb.HorizontalAlignment = HorizontalAlignment.Left;
            _dragThumb.Width = _questionDimensions.Width;
            _dragThumb.Height = _questionDimensions.Height;
            Point mousePosition = e.GetPosition(mainGrid);

            // Centres the copy under the cursor. For a 270 by 210 thumbnail at cursor (400,300),
            // the margin becomes (265,195).
            double x = mousePosition.X - _questionDimensions.Width / 2;
            double y = mousePosition.Y - _questionDimensions.Height / 2;

            _dragThumb.Margin = new Thickness(x, y, 0, 0);

            T.firstPositon = new Point
            {
                X = x,
                Y = y
            };

            T.mouseFirstPosition = mousePosition;

            T.sourceThumb = soruPrompt;

            mainGrid.Children.Add(_dragThumb);
        }

        private void btnIptal_Click(object sender, RoutedEventArgs e)
        {
            FiltreSayfasiniAc();
        }

        /// <summary>
        /// The filter window is created with this window's exam, book questions and class name, and
        /// is then shown modally after this window closes.
        /// </summary>
        private void FiltreSayfasiniAc()
        {
            var eqFilter = new ExamQuestionFilter(Exam, _bookQuestions, _className);
            this.Close();
            eqFilter.ShowDialog();
        }

        private void mouseEnter(object sender, MouseEventArgs e)
        {
            p.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
        }

        private void mouseLeave(object sender, MouseEventArgs e)
        {
            p.Fill = new SolidColorBrush(Color.FromRgb(0, 0, 0));
        }

        private void MouseEnter2(object sender, MouseEventArgs e)
        {
            p2.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
        }

        private void MouseLeave2(object sender, MouseEventArgs e)
        {
            p2.Fill = new SolidColorBrush(Color.FromRgb(0, 0, 0));
        }

        /// <summary>
        /// Page buttons move one page while staying within 0 to _totalPageCount - 1.
        /// </summary>
        private void btnOncekiSayfa_Click(object sender, RoutedEventArgs e)
        {
            if (this._indexNow <= 0)
                return;
            this.SorulariSayfala(--_indexNow);
        }

        private void btnSonrakiSayfa_Click(object sender, RoutedEventArgs e)
        {
            if (this._indexNow >= _totalPageCount - 1)
                return;
            this.SorulariSayfala(++_indexNow);
        }

        /// <summary>
        /// Only the width follows resizes; the page size and panel height stay as computed on load.
        /// </summary>
        private void this_SizeChanged(object sender, SizeChangedEventArgs e)
        {
            this.wrpSorular.Width = col0.ActualWidth;
        }

  
        /// <summary>
        /// Acts only on Enter. The typed number is one-based and must lie in 1.._totalPageCount. On
        /// any error the box goes back to showing the current page.
        /// </summary>
        private void TxtSayfaKeyDown(object sender, KeyEventArgs e)
        {
            try
            {
                int index;
                if (e.Key == Key.Return)
                {
                    if (!int.TryParse(txtSayfaNo.Text.Trim(), out index))
                        throw new Exception("Sayfa no geçersiz.");

                    if (index > _totalPageCount || index < 1)
                        throw new Exception($"Sayfa numarası 1 ile {_totalPageCount} aralığında olmalıdır.");

                    this._indexNow = index - 1;
                    this.SorulariSayfala(_indexNow);
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "");
                txtSayfaNo.Text = (_indexNow + 1).ToString();
            }
        }

        /// <summary>
        /// Saves the exam record, then writes one line per selected question, in QuestionNoNewTest
        /// order, to the exam's file under ExamMainFolder. Numbers are rewritten first so they run
        /// 1..n with no gaps.
        /// </summary>
        private void btnKaydet_Click(object sender, RoutedEventArgs e)
        {

            try
            {
                Exam.QuestionCount = _totalSelectedQuestionCount;
                ExamManager.SaveExam();
                List<string> liste = new List<string>();

                // Sorting before renumbering keeps the relative order. For example, numbers 2, 5
                // and 9 become 1, 2 and 3.
                SelectedQuestions = SelectedQuestions.OrderBy(x => x.QuestionNoNewTest).ToList();
                for (int i = 0; i < SelectedQuestions.Count(); i++)
                {
                    SelectedQuestions[i].QuestionNoNewTest = i + 1;
                    liste.Add(SelectedQuestions[i].ToString());
                }

                File.WriteAllLines(ExamManager.ExamMainFolder + Exam.ExamFile, liste.ToArray(), Encoding.Default);

                CommonService.ShowMessage("Sınav kaydedildi.", "", "");
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A163");
            }
        }

        /// <summary>
        /// Hides this window while the print window is open and shows it again when that window
        /// unloads. If opening the print window fails, visibility is restored at once.
        /// </summary>
        private void btnKagidaYazdir_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                this.Visibility = Visibility.Hidden;
                // The print window receives the questions sorted by their new exam number.
                SelectedQuestions = SelectedQuestions.OrderBy(x => x.QuestionNoNewTest).ToList();

                var fPrint = new PrintExam(this.Exam, SelectedQuestions);
                fPrint.Unloaded += fPrint_Unloaded;
                fPrint.Show();
            }
            catch (Exception ex)
            {
                this.Visibility = Visibility.Visible;
                CommonService.ShowMessage(ex.Message, "", "A175");
            }
        }

        private void fPrint_Unloaded(object sender, RoutedEventArgs e)
        {
            this.Visibility = Visibility.Visible;
        }

        private void btnAnaSayfayaDon_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Reopens the exam selector with the same book questions and class name, shown modally
        /// after this window closes.
        /// </summary>
        private void btnSinavlarimaDon_Click(object sender, RoutedEventArgs e)
        {
            var fSelector = new Selector(this._bookQuestions, this._className);
            this.Close();
            fSelector.ShowDialog();
        }

        private void txtSorulariHizala_MouseEnter(object sender, MouseEventArgs e)
        {
            var txt = sender as TextBlock;
            if (txt != null)
                txt.Foreground = new SolidColorBrush(Colors.WhiteSmoke);
        }

        private void txtSorulariHizala_MouseLeave(object sender, MouseEventArgs e)
        {
            var txt = sender as TextBlock;
            if (txt != null)
                txt.Foreground = new SolidColorBrush(Colors.Gray);
        }

        /// <summary>
        /// Moves every canvas control into the same row-major grid used on load, keeping their
        /// current reading order. Does nothing when the canvas is empty.
        /// </summary>
        private void SorulariHizala()
        {
            try
            {
                if (canvasSecilenSorular.Children == null || canvasSecilenSorular.Children.Count == 0)
                    return;

                var ssqList = new List<SortSelecetedQuestion>();

                foreach (SelectedQuestion ctrl in this.canvasSecilenSorular.Children)
                {
                    Point p = ctrl.TranslatePoint(new Point(0, 0), canvasSecilenSorular);
                    ssqList.Add(new SortSelecetedQuestion
                    {
                        QuestionControl = ctrl,
                        OrderValue = p.Y * canvasSecilenSorular.ActualHeight + p.X
                    });
                }

                var orderedQ = ssqList.OrderBy(x => x.OrderValue).ToList();

                const double thumbEbatFactor = 0.8;
                var dimW = _questionDimensions.Width * thumbEbatFactor;
                var dimH = _questionDimensions.Height * thumbEbatFactor;
                // Same per-row capacity as in loading, so a reflowed canvas matches a freshly
                // loaded one.
                int capacity = (int)((canvasSecilenSorular.ActualWidth - 5) / (dimW + 2));
                var nextTop = 5.0;
                var sayac = 0;

                foreach (var item in orderedQ)
                {
                    sayac++;

                    if (sayac > capacity)
                    {
                        nextTop += dimH + 2;
                        sayac = 1;
                    }

                    item.QuestionControl.SetValue(Canvas.LeftProperty, 5 + (sayac - 1) * (dimW + 2));
                    item.QuestionControl.SetValue(Canvas.TopProperty, nextTop);
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A201");
            }

        }

        /// <summary>
        /// Lets the user trigger the reflow by hand, in addition to the automatic one every third
        /// added question.
        /// </summary>
        private void txtSorulariHizala_MouseDown(object sender, MouseButtonEventArgs e)
        {
            this.SorulariHizala();
        }
    }
}
