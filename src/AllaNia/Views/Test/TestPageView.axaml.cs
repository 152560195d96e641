/*
 * Shows one question cut from a page image, scaled and placed over a canvas by a matrix transform,
 * and steps to neighbouring questions of the book. The six-argument constructor stores the book,
 * question, canvas size and page matrix, then InitializeComponent runs LoadQuestion. LoadQuestion
 * clips the page bitmap to the question rectangle, works out offsets and scale coefficients,
 * records the question in App.ToolContext and calls SetTransform. NextQuestion and
 * PreviousQuesiton choose another question and reload it, and SetTransform can be called again
 * with a new page matrix to move the view.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using Avalonia.Media.Imaging;
using AllaNia.Enums;
using AllaNia.Models;
using AllaNia.Services;
using AllaNia.UserControls;
using System.IO;
using System.Linq;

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
            this.InitializeComponent();
        }
        /// <summary>
        /// Fields are assigned before InitializeComponent because it calls LoadQuestion at once,
        /// which reads the question, canvas size and matrix.
        /// </summary>
        public TestPageView(BookModel model, int pageNumber, Question question, double canvasHeight, double canvasWidth, Matrix matrixTransform)
        {
            _bookModel = model;
            _pageNumber = pageNumber;
            _questionNumber = question.QuestionNo;
            _currentQuestion = question;
            _matrixTransform = matrixTransform;
            _canvasHeight = canvasHeight;
            _canvasWidth = canvasWidth;
            this.InitializeComponent();
        }

        /// <summary>
        /// The named controls are looked up before LoadQuestion, since LoadImageSource writes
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
            // Number and page come from the question itself, so after moving to another page the
            // next lookups and the image file use that page.
            _questionNumber = _currentQuestion.QuestionNo;
            _pageNumber = _currentQuestion.Page;

            LoadImageSource(new Rect(_currentQuestion.QuestionPositionLeft, _currentQuestion.QuestionPositionTop, _currentQuestion.W, _currentQuestion.H));

            // _coef takes the smaller fit factor so the question fits both canvas sides: canvas
            // 800x600 and question 400x200 give 2 and 3, so 2.
            var localFactorByHeight = _canvasHeight / _currentQuestion.H;
            var localFactorByWidth = _canvasWidth / _currentQuestion.W;

            // Dividing the translation by the scale gives the pan in unscaled units; X is also
            // moved left by 150 times App.ScaleFactor.
            offsetX = (_matrixTransform.M31 / _matrixTransform.M11) - (150 * App.ScaleFactor);
            offsetY = _matrixTransform.M32 / _matrixTransform.M22;

            _coef = localFactorByWidth < localFactorByHeight ? localFactorByWidth : localFactorByHeight;


            // Dividing by the current scale means SetTransform's product M11 * _transformCoefX
            // equals _coef * 0.8 at any zoom: _coef 2 and M11 0.5 give 3.2, and 0.5 * 3.2 is 1.6.
            _transformCoefX = _coef / _matrixTransform.M11 * 0.8;
            _transformCoefY = _coef / _matrixTransform.M22 * 0.8;

            // Only this question type gets a GapFillingControl; SetTransform gives it the same
            // scale.
            if (_currentQuestion.QuestionType == QuestionType.BoslukDoldurma)
            {
                gapFillingExersize = new GapFillingControl(_currentQuestion);
            }

            App.ToolContext.CurrentBook.CurrentQuestion = _currentQuestion;

            SetTransform(_matrixTransform);
        }

        public void NextQuestion()
        {
            // Order of tries: QuestionNo + 1 on the same page, then the next item in the page's
            // list, then the lowest-numbered question on the next page.
            var sameDocumentQuestions = _bookModel.BookQuestions.Where(x => x.Page == _pageNumber).ToList();
            // The index is taken before the next line overwrites _currentQuestion; it is -1 if the
            // question is not in the list.
            var index = sameDocumentQuestions.IndexOf(_currentQuestion);
            _currentQuestion = sameDocumentQuestions.FirstOrDefault(x => x.QuestionNo == _questionNumber + 1);
            if (_currentQuestion == null)
            {
                //Sayfa sonu..
                if (index + 1 < sameDocumentQuestions.Count)
                {
                    _currentQuestion = sameDocumentQuestions[index + 1];
                }
                else
                {
                    // If the next page has no questions the method returns before LoadQuestion, so
                    // nothing is reloaded.
                    if (_bookModel.BookQuestions.Where(x => x.Page == _pageNumber + 1).OrderBy(x=>x.QuestionNo).FirstOrDefault() == null)
                    {
                        return;
                    }
                    else
                    {
                        _currentQuestion = _bookModel.BookQuestions.Where(x => x.Page == _pageNumber + 1).OrderBy(x => x.QuestionNo).FirstOrDefault();
                    }
                    
                }
            }

            LoadQuestion();
        }

        public void PreviousQuesiton()
        {
            // Mirrors NextQuestion: QuestionNo - 1, then the previous list item, then the
            // highest-numbered question on the previous page.
            var sameDocumentQuestions = _bookModel.BookQuestions.Where(x => x.Page == _pageNumber).ToList();
            var index = sameDocumentQuestions.IndexOf(_currentQuestion);
            _currentQuestion = sameDocumentQuestions.FirstOrDefault(x => x.Page == _pageNumber && x.QuestionNo == _questionNumber - 1);
            if (_currentQuestion == null)
            {
                //Sayfa Başı..
                if (index - 1 >= 0)
                {
                    _currentQuestion = sameDocumentQuestions[index - 1];
                }
                else
                {
                    if (_bookModel.BookQuestions.Where(x => x.Page == _pageNumber -1).OrderByDescending(x => x.QuestionNo).FirstOrDefault() == null)
                    {
                        return;
                    }
                    else
                    {
                        _currentQuestion = _bookModel.BookQuestions.Where(x => x.Page == _pageNumber - 1).OrderByDescending(x => x.QuestionNo).FirstOrDefault();
                    }
                }
            }


            LoadQuestion();
        }

        public void LoadImageSource(Rect quesitonRectangle)
        {
            // The whole page resource is decoded into a Bitmap while the stream is open; the
            // stream is disposed afterwards.
            using (var ms = new MemoryStream(ResourceReader.GetResourceBytes(ResourceType.PageResource, "Page" + _pageNumber + ".adv", true)))
            {
                this.questionImage.Source = new Bitmap(ms);
            }
            // A very low ZIndex puts this view behind its siblings.
            this.ZIndex = -9999;
            var rg = new RectangleGeometry(quesitonRectangle);
            // The clip leaves only the question's rectangle of the page visible.
            questionImage.Clip = rg;
        }

        public void SetTransform(Matrix imageMatrix)
        {
            if (_currentQuestion != null)
            {
                var orjm1 = imageMatrix.M31;
                // Translation minus the pan offset, scaled back by the current zoom.
                var tempM1 = orjm1 - (offsetX * imageMatrix.M11);

                var orjm2 = imageMatrix.M32;
                var tempM2 = orjm2 - (offsetY * imageMatrix.M22);

                // Subtracting the scaled question position brings the question's top-left corner,
                // not the page origin, to the translated point.
                var m1 = tempM1 - (_currentQuestion.QuestionPositionLeft * imageMatrix.M11 * _transformCoefX);
                var m2 = tempM2 - (_currentQuestion.QuestionPositionTop * imageMatrix.M22 * _transformCoefY);

                RenderTransformOrigin = new RelativePoint(new Point(0, 0), RelativeUnit.Relative);

                var matrix = new Matrix(imageMatrix.M11 * _transformCoefX, imageMatrix.M12, imageMatrix.M21, imageMatrix.M22 * _transformCoefY, m1, m2);
                RenderTransform = new MatrixTransform(matrix);
                if (gapFillingExersize != null)
                {
                    // The gap control gets the same scale but not the question position shift.
                    var gm1 = orjm1 - (offsetX * imageMatrix.M11);
                    var gm2 = orjm2 - (offsetY * imageMatrix.M22);
                    gapFillingExersize.RenderTransformOrigin = new RelativePoint(new Point(0, 0), RelativeUnit.Relative);
                    var gmatrix = new Matrix(imageMatrix.M11 * _transformCoefX, imageMatrix.M12, imageMatrix.M21, imageMatrix.M22 * _transformCoefY, gm1, gm2);
                    gapFillingExersize.RenderTransform = new MatrixTransform(gmatrix);
                }
                // The matrix is kept so a later LoadQuestion computes offsets from the latest pan
                // and zoom.
                _matrixTransform = imageMatrix;
            }
        }
    }
}
