/*
 * Shows one book question by drawing the page bitmap clipped to that question's rectangle, scaled
 * and moved so the rectangle fills most of the canvas. LoadQuestion reads the current question,
 * loads and clips the page image, and derives the fit scale and offsets from the canvas size and
 * the incoming matrix. It then calls SetTransform. NextQuestion and PreviousQuesiton pick a
 * neighbouring question and call LoadQuestion again. SetTransform can also be called alone with a
 * new matrix; it reuses the offsets and coefficients that LoadQuestion last computed.
 */
using System;
using System.IO;
using System.Linq;
using Avalonia;
using Avalonia.Controls;
using Avalonia.Controls.Shapes;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using Avalonia.Media.Imaging;
using AllaNia.Enums;
using AllaNia.Models;
using AllaNia.Services;
using AllaNia.UserControls;

namespace AllaNia.Views.Test
{
    public class TestPageView : UserControl
    {
        public Image questionImage;
        public TextBlock title;
        public GapFillingControl gapFillingExersize;
        private BookModel _bookModel;
        private int _questionNumber;
        public int _pageNumber;
        private Matrix _matrixTransform;
        private double offsetX;
        private double offsetY;
        public Question _currentQuestion;
        private double _coef;
        private double _transformCoefX;
        private double _transformCoefY;
        private double _canvasHeight;
        private double _canvasWidth;

        public TestPageView()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Fields are stored before InitializeComponent because it runs LoadQuestion, which reads
        /// the question, canvas size and matrix.
        /// </summary>
        public TestPageView(BookModel model, int pageNumber, Question question, double canvasHeight, double canvasWidth, Matrix matrixTransform)
        {
            this._bookModel = model;
            this._pageNumber = pageNumber;
            this._questionNumber = question.QuestionNo;
            _currentQuestion = question;
            _matrixTransform = matrixTransform;
            _canvasHeight = canvasHeight;
            _canvasWidth = canvasWidth;
            InitializeComponent();
        }

        /// <summary>
        /// The named controls must be found before LoadQuestion, since LoadImageSource assigns
        /// questionImage.Source.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
            questionImage = this.Find<Image>("questionImage");
            title = this.Find<TextBlock>("title");
            LoadQuestion();
        }

        public void LoadQuestion()
        {
            _questionNumber = _currentQuestion.QuestionNo;
            _pageNumber = _currentQuestion.Page;

            LoadImageSource(new Rect(_currentQuestion.QuestionPositionLeft, _currentQuestion.QuestionPositionTop, _currentQuestion.W, _currentQuestion.H));

            // The smaller of the two ratios makes the question fit both ways. For example, a
            // 800x600 canvas and a 400x200 question give coefX 2 and coefY 3, so _coef is 2. With
            // M11 = 1, _transformCoefX is 2 * 0.8 = 1.6.
            var coefY = _canvasHeight / _currentQuestion.H;
            var coefX = _canvasWidth / _currentQuestion.W;
            // Offsets are the matrix translation divided by its scale, giving it in unscaled
            // units; X is further shifted by 150 times App.ScaleFactor.
            offsetX = _matrixTransform.M31 / _matrixTransform.M11 - 150 * App.ScaleFactor;
            offsetY = _matrixTransform.M32 / _matrixTransform.M22;
            _coef = (coefX < coefY ? coefX : coefY);
            _transformCoefX = (_coef / _matrixTransform.M11) * 0.8;
            _transformCoefY = (_coef / _matrixTransform.M22) * 0.8;


            // A GapFillingControl is created only for this question type; SetTransform positions
            // it whenever the field is set.
            if (_currentQuestion.QuestionType == QuestionType.BoslukDoldurma)
            {
                gapFillingExersize = new GapFillingControl(_currentQuestion);
            }
            // Publishes the shown question to the shared tool context.
            App.ToolContext.CurrentBook.CurrentQuestion = _currentQuestion;
            SetTransform(_matrixTransform);
        }

        public void NextQuestion()
        {
            // Search order: the same-page question numbered one higher, then the next question in
            // page list order, then the lowest-numbered question on the following page. For
            // example, if page 5 holds 3, 4 and 7, current 4 moves to 7, and current 7 moves to
            // page 6. If no question is found, it returns without reloading.
            var questions = _bookModel.BookQuestions.Where(x => x.Page == _pageNumber).ToList();
            // If the current question is not in the list, IndexOf gives -1, so the fallback picks
            // the page's first question.
            int currentIndex = questions.IndexOf(_currentQuestion);
            _currentQuestion = questions.FirstOrDefault(x => x.QuestionNo == _questionNumber + 1);
            if (_currentQuestion == null)
            {
                if (currentIndex + 1 < questions.Count)
                {
                    _currentQuestion = questions[currentIndex + 1];
                }
                else
                {
                    _currentQuestion = _bookModel.BookQuestions.Where(x => x.Page == _pageNumber + 1).OrderBy(x => x.QuestionNo).FirstOrDefault();
                    if (_currentQuestion == null)
                        return;
                }
            }
            LoadQuestion();
        }

        public void PreviousQuesiton()
        {
            // Mirrors NextQuestion: number minus one, then the previous list position, then the
            // highest-numbered question on the preceding page.
            var questions = _bookModel.BookQuestions.Where(x => x.Page == _pageNumber).ToList();
            int currentIndex = questions.IndexOf(_currentQuestion);
            _currentQuestion = questions.FirstOrDefault(x => x.Page == _pageNumber && x.QuestionNo == _questionNumber - 1);
            if (_currentQuestion == null)
            {
                if (currentIndex - 1 >= 0)
                {
                    _currentQuestion = questions[currentIndex - 1];
                }
                else
                {
                    _currentQuestion = _bookModel.BookQuestions.Where(x => x.Page == _pageNumber - 1).OrderByDescending(x => x.QuestionNo).FirstOrDefault();
                    if (_currentQuestion == null)
                        return;
                }
            }
            LoadQuestion();
        }

        public void LoadImageSource(Rect quesitonRectangle)
        {
            // Loads the whole page image; the stream is disposed once the Bitmap is built.
            using (var stream = new MemoryStream(ResourceReader.GetResourceBytes(ResourceType.PageResource, $"Page{_pageNumber}.adv", true)))
            {
                questionImage.Source = new Bitmap(stream);
            }
            // A very low ZIndex keeps this view behind its sibling controls.
            this.ZIndex = -9999;

            var geometry = new RectangleGeometry(quesitonRectangle);
            questionImage.Clip = geometry;
        }

        public void SetTransform(Matrix imageMatrix)
        {
            if (_currentQuestion != null)
            {
                // Subtracting the question's left edge, scaled by the matrix and the fit
                // coefficient, moves the question's corner rather than the page's corner to the
                // shifted origin.
                var transformX = imageMatrix.M31 - (offsetX) * imageMatrix.M11 - _currentQuestion.QuestionPositionLeft * imageMatrix.M11 * _transformCoefX;
                var transformY = imageMatrix.M32 -
                                 (offsetY) * imageMatrix.M22 -
                            _currentQuestion.QuestionPositionTop * imageMatrix.M22 * _transformCoefY;
                // An absolute (0,0) origin applies the matrix from the top-left corner instead of
                // the control's centre.
                this.RenderTransformOrigin = new RelativePoint(new Point(0, 0), RelativeUnit.Absolute);
                Matrix matrix = new Matrix(
                    imageMatrix.M11 * _transformCoefX, imageMatrix.M12,
                    imageMatrix.M21, imageMatrix.M22 * _transformCoefY,
                    transformX, transformY);
                this.RenderTransform = new MatrixTransform(matrix);

                if (gapFillingExersize != null)
                {
                    // Uses the same scale, but the translation leaves out the question-position
                    // term.
                    var transformX1 = imageMatrix.M31 - (offsetX) * imageMatrix.M11;
                    var transformY1 = imageMatrix.M32 -
                                     (offsetY) * imageMatrix.M22;
                    gapFillingExersize.RenderTransformOrigin = new RelativePoint(new Point(0, 0), RelativeUnit.Absolute);
                    Matrix matrix1 = new Matrix(
                        imageMatrix.M11 * _transformCoefX, imageMatrix.M12,
                        imageMatrix.M21, imageMatrix.M22 * _transformCoefY,
                        transformX1, transformY1);
                    gapFillingExersize.RenderTransform = new MatrixTransform(matrix1); 
                }
                // Kept so LoadQuestion can reuse the latest matrix for the next question.
                _matrixTransform = imageMatrix;
            }
        }
    }
}
