/*
 * Lays out a gap-filling question as an overlay canvas. The constructor sizes the canvas from the
 * question and creates one GapFillingItem per item model. SetTransform then places the whole
 * control over a scaled page image. Items use canvas coordinates, so the render transform moves
 * and scales them along with the page.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using System.Collections.Generic;
using AllaNia.Controls;
using System;
using AllaNia;

namespace AllaNia.UserControls
{
    public partial class GapFillingControl : UserControl
    {
        private Models.Question _question;
        private int _questionPositionTop;
        private int _questionPositionLeft;
        public Canvas exercise;
        public List<GapFillingItem> gapFillingItems;
        public GapFillingControl(Models.Question question)
        {
            _question = question;
            _questionPositionTop = (int)question.QuestionPositionTop;
            _questionPositionLeft = (int)question.QuestionPositionLeft;
            gapFillingItems = new List<GapFillingItem>();

            // Must run before the canvas is sized, because it is what assigns exercise; the sizing
            // lines below would throw on null otherwise.
            this.InitializeComponent();
            exercise.Width = question.W;
            exercise.Height = question.H;
            ZIndex = 999;

            // Needs both _question and exercise, so it comes after InitializeComponent.
            SetGapFillingItes();

        }

        /// <summary>
        /// Only loads the markup: _question stays null, so SetGapFillingItes would fail if called
        /// on an instance built this way.
        /// </summary>
        public GapFillingControl()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
            exercise = this.Find<Canvas>("exercise");
        }
        public void SetGapFillingItes()
        {
            foreach (Models.GapFillingItemModel item in _question.GapFillingItems)
            {

                var gapFilling = new GapFillingItem(item);
                // Non-input items go onto the canvas whole at X,Y. Input items put two children on
                // the canvas: the button pinned at left 10 on the item's row and the answer border
                // at X.
                if (item.Type != Models.GapFillingItemType.Input)
                {
                    Canvas.SetLeft(gapFilling, item.X);
                    Canvas.SetTop(gapFilling, item.Y);
                    exercise.Children.Add(gapFilling);
                }
                else
                {
                    Canvas.SetLeft(gapFilling.gapFillingBtn, 10);
                    Canvas.SetTop(gapFilling.gapFillingBtn, item.Y);
                    exercise.Children.Add(gapFilling.gapFillingBtn);
                    Canvas.SetLeft(gapFilling.answerBorder, item.X);
                    Canvas.SetTop(gapFilling.answerBorder, item.Y);
                    exercise.Children.Add(gapFilling.answerBorder);

                }

                // Each item is kept, whatever its type.
                gapFillingItems.Add(gapFilling);

            }
        }

        public void SetTransform(Matrix imageMatrix)
        {
            // The question offset is scaled by the image's diagonal scale, then shifted by its
            // translation; e.g. M31=100, offset 50, M11=2 gives left 200.
            var left = imageMatrix.M31 + _questionPositionLeft * imageMatrix.M11;
            var top = imageMatrix.M32 + _questionPositionTop * imageMatrix.M22;
            var ratio = App.ToolContext.CurrentBook.PageHeight / 1740;
            var matrix = new Matrix(imageMatrix.M11, imageMatrix.M12, imageMatrix.M21, imageMatrix.M22, left, top);
            // Origin at the top-left so the matrix translation lands the control's corner at
            // left/top.
            this.RenderTransformOrigin = new RelativePoint(new Point(0, 0), RelativeUnit.Relative);
            this.RenderTransform = new MatrixTransform(matrix);
        }
    }
}
