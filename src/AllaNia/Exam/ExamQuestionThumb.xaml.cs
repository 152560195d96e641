/*
 * Displays one exam question as a thumbnail with a caption of its page, test and question numbers,
 * a used marker and a zoom button. The image loads on the Loaded event, so QuestionInfo must be
 * set before the control is loaded. The decoded image's pixel size is kept in SoruPixelEbatlar,
 * and Rectangle reports the control's bounds in the coordinates of the grid given at construction.
 */
using System;
using System.IO;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using AllaNia.Core.Services;
using AllaNia.Exam.Models;
using AllaNia.Properties;

namespace AllaNia.Exam
{
    /// <summary>
    /// Interaction logic for ExamQuestionThumb.xaml
    /// </summary>
    public partial class ExamQuestionThumb
    {
        #region Properties & Variables

        /// <summary>
        /// Stays at zero width and height if the image could not be loaded.
        /// </summary>
        public Size SoruPixelEbatlar;

        private readonly System.Windows.Controls.Grid _sendermainGrid;

        public ExamQuestionInfo QuestionInfo { get; set; }

        public Rect Rectangle
        {
            get
            {
                if (_sendermainGrid == null) return new Rect(0, 0, 0, 0);
                var relativePoint = TranslatePoint(new Point(0, 0), _sendermainGrid);
                return new Rect(relativePoint.X, relativePoint.Y, ActualWidth, ActualHeight);
            }
        }

        #endregion Properties & Variables

        #region Constructor

        /// <summary>
        /// public constructor
        /// </summary>
        /// <param name="senderMainGrid"></param>
        public ExamQuestionThumb(System.Windows.Controls.Grid senderMainGrid)
        {
            InitializeComponent();
            _sendermainGrid = senderMainGrid;
            Loaded += usrSinavSoruThumb_Loaded;
        }

        #endregion Constructor

        #region Methods

        /// <summary>
        /// Hidden rather than Collapsed keeps the marker's layout space while it is not shown.
        /// </summary>
        public void SetKullanildiIsaret(bool kullanildiIsaretGoster)
        {
            grdUstRenk.Visibility = kullanildiIsaretGoster
                                        ? Visibility.Visible
                                        : Visibility.Hidden;
        }

        #endregion Methods

        #region Event Handlers

        private void usrSinavSoruThumb_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                // The zoom button carries the question id in its Tag.
                btnZoom.Tag = QuestionInfo.QuestionId;
                txtInfo.Text = $"Sayfa {QuestionInfo.PageNoReceivedTest}, Test {QuestionInfo.TestNoReceivedTest}, Soru {QuestionInfo.QuestionNoReceivedTest}";

                var resourceName = QuestionInfo.QuestionId + ".jpg";
                var data = new ResourceManager(CommonService.Resources.QuizImagesResource, Assembly.GetExecutingAssembly()).GetObject(resourceName) as byte[];
                if (data == null)
                    throw new Exception("Soru resmi yok\n" + resourceName);

                // OnLoad caching reads the whole image before the stream is disposed.
                using (var ms = new MemoryStream(CommonService.Encrypt(data)))
                {
                    var frame = BitmapFrame.Create(ms, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    SoruPixelEbatlar = new Size(frame.PixelWidth, frame.PixelHeight);
                    imgSoru.Source = frame;
                }
            }
            catch (Exception exception)
            {
                // On any failure, including a missing image, the caption is replaced by the
                // exception message.
                txtInfo.Text = exception.Message;
            }
        }

        private void ZoomEnter(object sender, MouseEventArgs e)
        {
            // Highlights the zoom icon while the mouse is over it; ZoomLeave restores black.
            p1.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
        }

        private void ZoomLeave(object sender, MouseEventArgs e)
        {
            p1.Fill = new SolidColorBrush(Colors.Black);
        }

        #endregion
    }
}
