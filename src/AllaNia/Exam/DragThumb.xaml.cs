/*
 * Shows one exam question's image inside a movable element and reports where that element sits
 * relative to a grid given at construction. The constructor stores the question info and the grid,
 * and image loading waits for the Loaded event. Both Rect properties are recomputed from the
 * current layout on every read.
 */
using System;
using System.IO;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Imaging;
using AllaNia.Core.Services;
using AllaNia.Exam.Models;
using AllaNia.Properties;

namespace AllaNia.Exam
{
    /// <summary>
    /// Interaction logic for DragThumb.xaml
    /// </summary>
    public partial class DragThumb
    {
        /// <summary>
        /// Reference grid for coordinate translation; when it is null, both Rect properties return
        /// an empty rectangle at the origin.
        /// </summary>
        private readonly Grid _senderMainGrd;

        public ExamQuestionInfo QuestionInfo;

        public Rect Rectangle
        {
            get
            {
                if (_senderMainGrd == null) return new Rect(0, 0, 0, 0);
                var relativePoint = TranslatePoint(new Point(0, 0), _senderMainGrd);
                return new Rect(relativePoint.X, relativePoint.Y, ActualWidth, ActualHeight);
            }
        }

        public Rect CeenterRegion
        {
            get
            {
                if (_senderMainGrd == null) return new Rect(0, 0, 0, 0);
                var relativePoint = TranslatePoint(new Point(0, 0), _senderMainGrd);
                // Example: an element at (100, 50) in the grid, 80 wide and 60 high, gives
                // Rect(138, 108, 4, 4), a 4-by-4 square centred on the bottom-centre point (140,
                // 110).
                return new Rect(relativePoint.X + ActualWidth / 2 - 2, relativePoint.Y + ActualHeight - 2, 4, 4);
            }
        }

        public DragThumb(ExamQuestionInfo soruInfo, Grid senderMainGrid)
        {
            InitializeComponent();
            QuestionInfo = soruInfo;
            _senderMainGrd = senderMainGrid;
            Loaded += usrDragThumb_Loaded;
        }

        private void usrDragThumb_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                string resourceName = QuestionInfo.QuestionId + ".jpg";
                // The image is looked up by question id plus .jpg, and a missing or non-byte-array
                // resource throws.
                var data = new ResourceManager(CommonService.Resources.QuizImagesResource, Assembly.GetExecutingAssembly()).GetObject(resourceName) as byte[];
                if (data == null)
                    throw new Exception("Soru resmi yok\n" + resourceName);

                // OnLoad caching reads the whole image before the stream is disposed; any
                // exception is caught and the element stays without an image.
                using (var ms = new MemoryStream(CommonService.Encrypt(data)))
                    imgSoru.Source =
                        BitmapFrame.Create(ms, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
            }
            catch (Exception)
            {
            }
        }
    }
}
