/*
 * Shows a question marker over a page image and reports taps on it through a callback. The
 * constructor stores the question's position, shifting it left by a scaled offset. SetTransform
 * must then be called with the page image's current matrix so the marker follows that image's pan
 * and zoom. A tap invokes QuestionClicked with the stored question.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Diagnostics;
using Avalonia.Layout;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using AllaNia.Models;
using System;

namespace AllaNia.Views.UserControls
{
    public class QuestionMark : UserControl
    {
        private int _questionPositionTop, _questionPositionLeft;
        private Question _question;

        public Action<Question> QuestionClicked { get; set; }

        public QuestionMark(Question question)
        {

            InitializeComponent();
            _questionPositionTop = (int)question.QuestionPositionTop;
            // The left edge is moved 70 units times App.ScaleFactor to the left of the question's
            // stored left position, truncated to int.
            _questionPositionLeft = (int)question.QuestionPositionLeft - (int)(70 * App.ScaleFactor);
            this.Tapped += OnPressed;
            _question = question;
            // A high ZIndex keeps the marker drawn above sibling controls with lower values.
            this.ZIndex = 999;
        }

        /// <summary>
        /// This constructor leaves both positions at zero, the question null and no Tapped handler
        /// attached.
        /// </summary>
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
            var questionMarkPositionLeft = imageMatrix.M31 + _questionPositionLeft * imageMatrix.M11;
            var questionMarkPositionTop = imageMatrix.M32 + _questionPositionTop * imageMatrix.M22;
            // Scale follows page height relative to 1740; for example a height of 870 gives 0.5,
            // and 1740 gives 1.
            var scale = App.ToolContext.CurrentBook.PageHeight / 1740d;
            var questionMarkMatrix = new Matrix(imageMatrix.M11 * scale, imageMatrix.M12 * scale,
                imageMatrix.M21 * scale, imageMatrix.M22 * scale,
                questionMarkPositionLeft, questionMarkPositionTop);

            // A top-left origin makes the matrix translation place the control's corner exactly at
            // the computed position.
            RenderTransformOrigin = new RelativePoint(new Point(0, 0), RelativeUnit.Relative);
            RenderTransform = new MatrixTransform(questionMarkMatrix);
        }
        public void OnPressed(object sender, System.EventArgs e)
        {
            QuestionClicked?.Invoke(_question);
        }
    }
}
