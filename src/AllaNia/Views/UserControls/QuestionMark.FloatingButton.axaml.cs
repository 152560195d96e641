/*
 * Shows a tappable marker for one question over a page image. The question-taking constructor
 * records the question's position, SetTransform maps that position through the page image's
 * matrix, and a tap passes the stored question to QuestionClicked.
 */
using System;
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using AllaNia.Models;
namespace AllaNia.Views.UserControls
{
    public class QuestionMark : UserControl
    {
        public Action<Question> QuestionClicked { get; set; }
        private int _questionPositionTop;
        private int _questionPositionLeft;
        private Question _question;
        public QuestionMark(Question question)
        {
            InitializeComponent();
            _questionPositionTop = (int)question.QuestionPositionTop;
            // Shifts the marker left by 70 scaled by App.ScaleFactor; each cast truncates, e.g.
            // (int)400.9 - (int)(70*1.5) = 400 - 105 = 295.
            _questionPositionLeft =(int) question.QuestionPositionLeft - (int)(70 * App.ScaleFactor);
            this.Tapped += OnPressed;
            _question = question;
            this.ZIndex = 999;

        }

        public QuestionMark()
        {
            InitializeComponent();
        }
        
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }

        public void SetTransform(Matrix imageMatrix)
        {


            // The offset is the image translation plus the stored position times the image scale,
            // e.g. M31=10, M11=0.5, left 200 gives X 110.
            var transformX = imageMatrix.M31 + _questionPositionLeft * (double)(imageMatrix.M11);
            var transformY = imageMatrix.M32 + _questionPositionTop * (double)imageMatrix.M22 ;

            // The marker scales with the image and further by PageHeight/1740.
            var matrixScale = App.ToolContext.CurrentBook.PageHeight / 1740.0;
            var matrix = new Matrix((double)(imageMatrix.M11*matrixScale), (double)imageMatrix.M12*matrixScale,
                (double)(imageMatrix.M21*matrixScale), (double)imageMatrix.M22*matrixScale, transformX, transformY);
            // A (0,0) origin keeps the scaled marker's top-left at the computed offset.
            RenderTransformOrigin = new RelativePoint(0,0,RelativeUnit.Relative);
            RenderTransform = new MatrixTransform(matrix);
        }

        public void OnPressed(object sender, EventArgs e)
        {
            // With no handler assigned, the tap is ignored.
            QuestionClicked?.Invoke(_question);
        }
    }
}
