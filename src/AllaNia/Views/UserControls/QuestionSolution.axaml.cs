/*
 * Builds a side-by-side view of a question cropped from its page image and its solution image. The
 * constructor stores the question and canvas size, looks up the named XAML controls, and then
 * loads both images. The page bitmap is scaled to fit half the canvas width (less 60) or the full
 * canvas height, whichever ratio is smaller. It is then clipped to the question's rectangle at
 * that ratio. The solution image is read from the quiz image resources by question id.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Layout;
using Avalonia.Markup.Xaml;
using Avalonia.Markup.Xaml.MarkupExtensions;
using Avalonia.Media;
using Avalonia.Media.Imaging;
using AllaNia.Models;
using AllaNia.Services;
using System.IO;


namespace AllaNia.Views.UserControls
{
    public class QuestionSolution : UserControl
    {
        private Question _question;
        private Image questionImage;
        private Image solutionImage;
        public Grid gridSoru;
        private Border border;
        private int _canvasWidth;
        private int _canvasHeight;
        public Button closeSolutionButton;

        public QuestionSolution()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Fields are set and controls found before the loads run, because both load methods read
        /// these fields and the image controls.
        /// </summary>
        public QuestionSolution(Question question, int canvasWidth, int canvasHeight)
        {
            _question = question;
            _canvasWidth = canvasWidth;
            _canvasHeight = canvasHeight;
            InitializeComponent();
            LoadQuestionSource();
            LoadSolutionSource();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
            solutionImage = this.FindControl<Image>("imgCozum");
            questionImage = this.FindControl<Image>("imgSoru");
            closeSolutionButton = this.FindControl<Button>("closeQuestionSolution");
            gridSoru = this.FindControl<Grid>("grdSoru");
            border = this.FindControl<Border>("border");   
        }

        public void LoadQuestionSource()
        {
            // The bitmap is decoded while the stream is open, and the stream is disposed after the
            // using block.
            using (MemoryStream memStream = new MemoryStream(ResourceReader.GetResourceBytes(ResourceType.PageResource, $"Page{_question.Page}.adv", true)))
            {
                questionImage.Source = new Bitmap(memStream);
            };

            var imgRatioHeight = (_canvasHeight) / questionImage.Source.Size.Height;
            // The integer subtraction and halving run before the division by the double width;
            // with a canvas of 1000 by 800 and a 470 by 1600 bitmap, the width ratio is 470 / 470
            // = 1 and the height ratio is 0.5.
            var imgRatioWidth = ((_canvasWidth - 60) / 2) / questionImage.Source.Size.Width;

            // The smaller ratio is kept, so the example above uses 0.5.
            if (imgRatioWidth < imgRatioHeight)
                imgRatioHeight = imgRatioWidth;

            // The question's left, top, width and height are all multiplied by the same ratio for
            // the clip rectangle.
            RectangleGeometry geometry = new RectangleGeometry(new Rect(_question.QuestionPositionLeft * imgRatioHeight, _question.QuestionPositionTop * imgRatioHeight, _question.W * imgRatioHeight, _question.H * imgRatioHeight));

            questionImage.Clip = geometry; 
        }

        public void LoadSolutionSource()
        {
            using (MemoryStream memStream = new MemoryStream(GetSolutionByte()))
            {
                solutionImage.Source = new Bitmap(memStream);
            };
        }

        public byte[] GetSolutionByte()
        {
            // The solution bitmap is named C_ followed by the question id with a .jpg extension.
            return ResourceReader.GetResourceBytes(ResourceType.QuizImagesResource, $"C_{_question.QuestionId}.jpg", true);
        }
    }
}
