/*
 * Builds a canvas of gap-filling items for one question and places it over a page image. The
 * constructor stores the question's offsets, loads the XAML to get the canvas, sizes it to the
 * question's W and H, then adds every item. Items of the Default type go onto the canvas as two
 * separate children, the rest as one control. SetTransform keeps the page image matrix's scale and
 * skew and moves its translation by the question offset.
 */
using System.Collections.Generic;
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using AllaNia.Models;
using AllaNia.Controls;
using Avalonia.Media;


namespace AllaNia.UserControls;


public class GapFillingControl : UserControl
{
    private Question _question;

    /// <summary>
    /// Truncated to int in the constructor; SetTransform multiplies these by the image matrix's
    /// scale.
    /// </summary>
    private int _questionPositionTop = 0;
    private int _questionPositionLeft = 0;

    public Canvas exercise;

    public List<GapFillingItem> gapFillingItems;

    public GapFillingControl(Question question)
    {
        _question = question;
        gapFillingItems = new List<GapFillingItem>();
        _questionPositionTop = (int)question.QuestionPositionTop;
        _questionPositionLeft = (int)question.QuestionPositionLeft;

        // Must run before exercise is used, because it assigns the canvas from the loaded XAML.
        InitializeComponent();


        this.exercise.Width = question.W;
        this.exercise.Height = question.H;
        ZIndex = 999;

        this.SetGapFillingItes();
    }

    /// <summary>
    /// Loads only the layout; no question is stored and no items are created.
    /// </summary>
    public GapFillingControl()
    {
        this.InitializeComponent();
    }

    private void InitializeComponent()
    {
        AvaloniaXamlLoader.Load(this);

        this.exercise = this.FindControl<Canvas>("exercise");
    }


    public void SetGapFillingItes()
    {
        foreach (GapFillingItemModel gapFillingItemModel in this._question.GapFillingItems)
        {
            var gapFillingItem = new GapFillingItem(gapFillingItemModel);

            if (gapFillingItemModel.Type != GapFillingItemTypes.Default)
            {
                Canvas.SetLeft(gapFillingItem, gapFillingItemModel.X);
                Canvas.SetTop(gapFillingItem, gapFillingItemModel.Y);
                this.exercise.Children.Add(gapFillingItem);
            }
            else
            {
                // Default items put their button at a fixed left of 10 on the same row as the
                // answer border.
                Canvas.SetLeft(gapFillingItem.gapFillingBtn, 10);
                Canvas.SetTop(gapFillingItem.gapFillingBtn, gapFillingItemModel.Y);
                this.exercise.Children.Add(gapFillingItem.gapFillingBtn);

                Canvas.SetLeft(gapFillingItem.answerBorder, gapFillingItemModel.X);
                Canvas.SetTop(gapFillingItem.answerBorder, gapFillingItemModel.Y);
                this.exercise.Children.Add(gapFillingItem.answerBorder);
            }

            // Every item is kept here, whichever branch placed it.
            this.gapFillingItems.Add(gapFillingItem);
        }
    }



    public void SetTransform(Matrix imageMatrix)
    {
        var factor = App.ToolContext.CurrentBook.PageHeight / 1740d;
        // Example: M31 = 50, M11 = 2 and a left offset of 100 give offsetX = 50 + 200 = 250.
        var offsetX = imageMatrix.M31 + (_questionPositionLeft * imageMatrix.M11);
        var offsetY = imageMatrix.M32 + (_questionPositionTop * imageMatrix.M22);

        Matrix newMatrix = new Matrix(imageMatrix.M11, imageMatrix.M12, imageMatrix.M21, imageMatrix.M22, offsetX,
            offsetY);

        // The origin is the top-left corner, so the matrix is applied from the control's corner
        // rather than its centre.
        this.RenderTransformOrigin = new RelativePoint(new Point(0, 0), RelativeUnit.Relative);
        this.RenderTransform = new MatrixTransform(newMatrix);
    }
}
