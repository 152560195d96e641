/*
 * Shows one question cropped out of its page image beside its solution image. The three-argument
 * constructor stores the question and canvas size, looks up the named controls, then loads both
 * bitmaps. The loaders need that order, since they read _question, the canvas size and the found
 * Image controls. The parameterless constructor only loads the XAML, so a loader called after it
 * throws on the null question.
 */
using System.IO;
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using Avalonia.Media.Imaging;
using AllaNia.Models;
using AllaNia.Services;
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
            this.solutionImage = this.FindControl<Image>("imgCozum");
            this.questionImage = this.FindControl<Image>("imgSoru");
            this.closeSolutionButton = this.FindControl<Button>("closeQuestionSolution");
            this.gridSoru = this.FindControl<Grid>("grdSoru");
            this.border = this.FindControl<Border>("border");
        }
        public void LoadQuestionSource()
        {
            using (MemoryStream pStream = new MemoryStream(ResourceReader.GetResourceBytes(ResourceType.PageResource,"Page"+_question.Page+".adv",true)))
            {
                questionImage.Source = new Bitmap(pStream);
            }

            double ratioHeight = _canvasHeight/questionImage.Source.Size.Height;
            // Half the canvas width less 60, with integer division first: canvas 1000x800 and page
            // 1200x1600 give height ratio 0.5 and width ratio 470/1200 ≈ 0.392.
            double ratioWidth = ((_canvasWidth-60)/2)/questionImage.Source.Size.Width;

            // The smaller ratio wins (0.392 in that example), so the page fits both the half-width
            // column and the full height.
            if (ratioWidth<ratioHeight) ratioHeight = ratioWidth;
                
            // The question's rectangle, in page pixels, is scaled by that same ratio before it
            // becomes the clip.
            var clipRectangle = new RectangleGeometry(new Rect(_question.QuestionPositionLeft*ratioHeight,_question.QuestionPositionTop*ratioHeight,_question.W*ratioHeight,_question.H*ratioHeight));
            questionImage.Clip = clipRectangle;

        }

        public void LoadSolutionSource()
        {
            using (MemoryStream pStream = new MemoryStream(GetSolutionByte()))
            {
                solutionImage.Source = new Bitmap(pStream);
            }
        }
        /// <summary>
        /// The solution image is stored in the quiz image resource under "C_" plus the question id.
        /// </summary>
        public byte[] GetSolutionByte()
        {
            return ResourceReader.GetResourceBytes(ResourceType.QuizImagesResource,"C_"+_question.QuestionId+".jpg",true);
        }
 
    }
}
