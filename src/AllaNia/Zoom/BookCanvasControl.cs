/*
 * Canvas that shows one book page under a zoom layer, with question markers, gap-filling controls
 * and the test, crop and solution views drawn over it, and keeps all of them transformed by the
 * zoom layer's current matrix. A size change rebuilds the ZoomControl, whose ZoomChanged callback
 * subscribes once to the current book's navigation events and then either opens the page or
 * reapplies the matrix. User drawings are saved to and reloaded from JSON files keyed "p_{page}"
 * for pages and "q_{questionId}" for questions, around every page or question change.
 * isBookLoadded and _tempPageMatrix carry state between these steps, the latter restoring the page
 * zoom when a test or crop view closes.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Controls.Templates;
using Avalonia.Data;
using Avalonia.Media;
using AllaNia.Enums;
using AllaNia.Models;
using AllaNia.Models.Settings;
using AllaNia.Services;
using AllaNia.UserControls;
using AllaNia.ViewModels.Editor.Serializer;
using AllaNia.Views.BookPage;
using AllaNia.Views.Crop;
using AllaNia.Views.Test;
using AllaNia.Views.UserControls;
using AllaNia.ViewModels.Core;
using AllaNia.ViewModels.Editor;
using AllaNia.Zoom.Input;
using System;
using System.Collections.Generic;
using System.Linq;

namespace AllaNia.Zoom
{
    public partial class BookCanvasControl : Canvas
    {
        // Avaliable bindable properties ------------------------------------------------------
        public static readonly DirectProperty<BookCanvasControl, IZoomServiceState?> ZoomServiceStateProperty =
            AvaloniaProperty.RegisterDirect<BookCanvasControl, IZoomServiceState?>(
                nameof(ZoomServiceState),
                o => o.ZoomServiceState,
                (o, v) => o.ZoomServiceState = v,
                defaultBindingMode: BindingMode.OneWay);

        /// <summary>
        /// Like ZoomServiceState, these are one-way direct properties; InputTarget,
        /// ZoomServiceState and ZoomDrawTarget are copied into the ZoomControl only when it is
        /// rebuilt on a size change, so a value bound later reaches the zoom layer on the next
        /// resize.
        /// </summary>
        public static readonly DirectProperty<BookCanvasControl, IInputTarget?> InputTargetProperty =
            AvaloniaProperty.RegisterDirect<BookCanvasControl, IInputTarget?>(
                nameof(InputTarget),
                o => o.InputTarget,
                (o, v) => o.InputTarget = v,
                defaultBindingMode: BindingMode.OneWay);

        public static readonly DirectProperty<BookCanvasControl, IDrawTarget?> DrawTargetProperty =
            AvaloniaProperty.RegisterDirect<BookCanvasControl, IDrawTarget?>(
                nameof(DrawTarget),
                o => o.DrawTarget,
                (o, v) => o.DrawTarget = v,
                defaultBindingMode: BindingMode.OneWay);

        public static readonly DirectProperty<BookCanvasControl, IDrawTarget?> ZoomDrawTargetProperty =
            AvaloniaProperty.RegisterDirect<BookCanvasControl, IDrawTarget?>(
                nameof(ZoomDrawTarget),
                o => o.ZoomDrawTarget,
                (o, v) => o.ZoomDrawTarget = v,
                defaultBindingMode: BindingMode.OneWay);

        private IZoomServiceState? _zoomServiceState;
        private IInputTarget? _inputTarget;

        private IDrawTarget? _drawTarget;
        private IDrawTarget? _zoomDrawTarget;
        public IZoomServiceState? ZoomServiceState
        {
            get => _zoomServiceState;
            set => SetAndRaise(ZoomServiceStateProperty, ref _zoomServiceState, value);
        }

        public IInputTarget? InputTarget
        {
            get => _inputTarget;
            set => SetAndRaise(InputTargetProperty, ref _inputTarget, value);
        }

        public IDrawTarget? DrawTarget
        {
            get => _drawTarget;
            set => SetAndRaise(DrawTargetProperty, ref _drawTarget, value);
        }

        public IDrawTarget? ZoomDrawTarget
        {
            get => _zoomDrawTarget;
            set => SetAndRaise(ZoomDrawTargetProperty, ref _zoomDrawTarget, value);
        }

        /// <summary>
        /// Replaced by a new instance each time the canvas gets a non-zero width and height.
        /// </summary>
        public ZoomControl zoomControl { get; set; }
        public BookPageView bookImage { get; set; }
        public TestPageView testPage { get; set; }
        public CropPageView cropPage { get; set; }

        /// <summary>
        /// True until the first ZoomChanged call has attached the book event handlers; clearing it
        /// keeps them from being attached twice.
        /// </summary>
        public bool firtsLoad { get; set; } = true;

        /// <summary>
        /// Set by OpenBookPage; cleared only in CloseTestPageView so that the following ZoomChanged
        /// reopens the page instead of just reapplying the matrix.
        /// </summary>
        public bool isBookLoadded { get; set; }

        public BookModel Book { get; set; }

        /// <summary>
        /// Subscribes to its own property changes so that Width or Height updates rebuild the zoom
        /// layer.
        /// </summary>
        public BookCanvasControl()
        {
            _zoomServiceState = null;
            _inputTarget = null;
            _drawTarget = null;
            PropertyChanged += InkCanvas_Changed;

            Book = new BookModel("");
            Book.LoadBook();       
        }

        /// <summary>
        /// Page zoom matrix taken when a test or crop view opens and restored when that view
        /// closes.
        /// </summary>
        private Matrix _tempPageMatrix;

        /// <summary>
        /// Runs for every property change but acts only on Width or Height; a zero in either is
        /// skipped, and the old ZoomControl is removed before the new one is added so the canvas
        /// holds one zoom layer.
        /// </summary>
        private void InkCanvas_Changed(object sender, AvaloniaPropertyChangedEventArgs e)
        {
            if (e.Property.Name == "Width" || e.Property.Name == "Height")
            {
                if (Width != 0 && Height != 0)
                {
                    Children.Remove(zoomControl);

                    zoomControl = new ZoomControl
                    {
                        DrawTarget = _zoomDrawTarget,
                        InputTarget = _inputTarget,
                        ZoomServiceState = _zoomServiceState,
                        Width = Width,
                        Height = Height,
                        ZIndex = 1
                    };
                    zoomControl.ZoomChanged += ZoomChanged;
                    Children.Add(zoomControl);
                }
            }
        }

        /// <summary>
        /// Called by the zoom layer after each zoom change.
        /// </summary>
        public void ZoomChanged()
        {          
            if (firtsLoad)
            {
                App.ToolContext.CurrentBook.NextPageClicked += GetNextPage;
                App.ToolContext.CurrentBook.PreviousPageClicked += GetPreviousPage;
                App.ToolContext.CurrentBook.GotoPageClicked += GotoPage;
                App.ToolContext.CurrentBook.ShowQuestionClicked += OpenTestPage;
                App.ToolContext.CurrentBook.ShowQuestionAnswerClicked += ShowQuestionAnswer;
                App.ToolContext.CurrentBook.TestClosed += CloseTestPageView;

                App.ToolContext.CurrentBook.CropSelected += OpenCropPage;
                App.ToolContext.CurrentBook.CropClosed += CloseCropPage;

                firtsLoad = false;
                App.ToolContext.ScreenManager.ChangeHomeVisibility();
            }

            // With no page loaded yet, the current page is opened and centred; otherwise the
            // current matrix is pushed to the page image and to every overlay.
            if (!isBookLoadded)
            {
                OpenBookPage(App.ToolContext.CurrentBook.CurrentPage);
                zoomControl.CenterZoom(true);
            }
            else
            {
                // A top-left origin makes the matrix act on the page from the same point as the
                // overlays' SetTransform.
                bookImage.RenderTransformOrigin = new Avalonia.RelativePoint(new Point(0, 0), Avalonia.RelativeUnit.Relative);
                bookImage.RenderTransform = new MatrixTransform(zoomControl._currentMatrix);              

                for (int i = 0; i < Children.Count; i++)
                {
                    var c = Children[i] as QuestionMark;
                    if (c != null)
                    {
                        c.SetTransform(zoomControl._currentMatrix);
                    }
                    var ch = Children[i] as GapFillingControl;
                    if (ch != null)
                    {
                        ch.SetTransform(zoomControl._currentMatrix);
                    }
                }
                // The test and crop views follow the zoom only while their own screen mode is
                // active.
                if (testPage != null && App.ToolContext.ScreenManager.ScreenMode == ScreenMode.Test)
                {
                    testPage.SetTransform(zoomControl._currentMatrix);
                }
                if (cropPage != null && App.ToolContext.ScreenManager.ScreenMode == ScreenMode.Crop)
                {
                    cropPage.SetTransform(zoomControl._currentMatrix);
                }
            }
        }

        /// <summary>
        /// Removes page image, question markers and gap-filling controls, leaving the zoom layer
        /// and the test, crop and solution views; the ToList snapshot allows removing from Children
        /// while walking the matches.
        /// </summary>
        public void ClearCanvas()
        {
            foreach (Control control in Children.Where(x => x is QuestionMark || x is GapFillingControl).ToList())
            {
                Children.Remove(control);
            }
            Children.Remove(bookImage);
        }

        /// <summary>
        /// A file is written when the current container has shapes or a file for the key already
        /// exists, so a page wiped clean overwrites its old drawings with an empty list while an
        /// untouched page gets no file.
        /// </summary>
        private void SaveDrawings(string key, bool clearScreen = true)
        {
            if (App.ToolContext.DocumentContainer.ContainerView.CurrentContainer.Shapes.Any() || System.IO.File.Exists(CommonService.GetUserFilesPath(key)))
            {
                JsonSerializer.ToJsonFile(CommonService.GetUserFilesPath(key), App.ToolContext.DocumentContainer.ContainerView?.CurrentContainer.Shapes);
            }
            if (clearScreen)
            {
                App.ToolContext.ClearScreen();
            }
        }

        /// <summary>
        /// Shapes are appended to the current container rather than replacing it, so callers clear
        /// the screen first; marking it dirty and invoking Redraw makes them appear.
        /// </summary>
        private void GetDrawings(string key)
        {
            string filePath = CommonService.GetUserFilesPath(key);
            if (System.IO.File.Exists(filePath))
            {                
                var shapes = JsonSerializer.FromJsonFile<IList<IBaseShape>>(filePath);
                foreach (var s in shapes)
                {
                    App.ToolContext.DocumentContainer.ContainerView?.CurrentContainer.Shapes.Add(s);
                }
                App.ToolContext.DocumentContainer?.ContainerView?.CurrentContainer.MarkAsDirty(true);
                App.ToolContext.DocumentContainer?.ContainerView?.InputService?.Redraw?.Invoke();
            }
        }

        public void OpenBookPage(int pageNumber)
        {
            // Valid pages run from FirstPage + 1 through LastPage: with FirstPage 0 and LastPage
            // 10, pages 1 to 10 open and 0 or 11 is ignored.
            if (pageNumber <= Book.BookInfo.LastPage && pageNumber > Book.BookInfo.FirstPage)
            {
                ClearCanvas();
                // CurrentPage must be set before ReplaceQuestionIcon, which picks questions by it.
                App.ToolContext.CurrentBook.CurrentPage = (int)pageNumber;

                bookImage = new BookPageView((int)pageNumber);
                // Page size is taken from the loaded image's source and stored on the current
                // book.
                App.ToolContext.CurrentBook.PageWidth = bookImage._pageImage.Source.Size.Width;
                App.ToolContext.CurrentBook.PageHeight = bookImage._pageImage.Source.Size.Height;

                Children.Add(bookImage);

                isBookLoadded = true;
                ReplaceQuestionIcon();

                zoomControl.CenterZoom(true);

                // Drawings load last, after the caller's SaveDrawings has cleared the previous
                // page's shapes.
                GetDrawings($"p_{pageNumber}");
            }
        }

        private void GotoPage(int pageNumber)
        {
            // The page left keeps its drawings, saved under its own number before it changes.
            if (pageNumber <= Book.BookInfo.LastPage && pageNumber > Book.BookInfo.FirstPage)
            {
                SaveDrawings($"p_{App.ToolContext.CurrentBook.CurrentPage}");
                OpenBookPage(pageNumber);
            }
        }

        /// <summary>
        /// In Test mode the next question is shown instead of the next page.
        /// </summary>
        public void GetNextPage()
        {
            if (App.ToolContext.ScreenManager.ScreenMode == ScreenMode.Test)
            {
                NextQuestion();
                return;
            }

            if (App.ToolContext.CurrentBook.CurrentPage != Book.BookInfo.LastPage)
            {
                // Drawings are saved before the increment so the key names the page being left: on
                // page 5, p_5 is written and page 6 opens.
                SaveDrawings($"p_{App.ToolContext.CurrentBook.CurrentPage}");

                App.ToolContext.CurrentBook.CurrentPage += 1;
                OpenBookPage(App.ToolContext.CurrentBook.CurrentPage);
            }
        }

        public void GetPreviousPage()
        {
            if (App.ToolContext.ScreenManager.ScreenMode == ScreenMode.Test)
            {
                PreviousQuestion();
                return;
            }

            // FirstPage + 1 is the lowest page OpenBookPage accepts, so it is where stepping back
            // stops.
            if (App.ToolContext.CurrentBook.CurrentPage != (Book.BookInfo.FirstPage + 1))
            {
                SaveDrawings($"p_{App.ToolContext.CurrentBook.CurrentPage}");

                App.ToolContext.CurrentBook.CurrentPage -= 1;
                OpenBookPage(App.ToolContext.CurrentBook.CurrentPage);
            }
        }

        public void ReplaceQuestionIcon()
        {
            // Every question on the current page gets a clickable marker that opens the test view;
            // gap-filling questions also get an input control at ZIndex 999, and each new child
            // takes the current matrix right after it is added.
            var bookQuestions = Book.BookQuestions.Where(x => x.Page == App.ToolContext.CurrentBook.CurrentPage);

            foreach (var question in bookQuestions)
            {
                var questionMark = new QuestionMark(question);
                questionMark.QuestionClicked += OpenTestPage;
                Children.Add(questionMark);
                questionMark.SetTransform(zoomControl._currentMatrix);

                if (question.QuestionType == QuestionType.BoslukDoldurma)
                {
                    GapFillingControl gapFillingControl = new GapFillingControl(question);
                    gapFillingControl.ZIndex = 999;

                    Children.Add(gapFillingControl);

                    gapFillingControl.SetTransform(zoomControl._currentMatrix);
                }
            }

        }

        /// <summary>
        /// The page matrix is kept before clearing so closing the test can restore it; the page's
        /// drawings are saved, the test view is sized to the canvas bounds, and the question's own
        /// drawings are loaded under its id.
        /// </summary>
        public void OpenTestPage(Question question)
        {
            _tempPageMatrix = zoomControl._currentMatrix;
            ClearCanvas();
            SaveDrawings($"p_{App.ToolContext.CurrentBook.CurrentPage}");

            testPage = new TestPageView(Book, App.ToolContext.CurrentBook.CurrentPage, question, Bounds.Height, Bounds.Width, zoomControl._currentMatrix);
            Children.Add(testPage);

            if (question.QuestionType == QuestionType.BoslukDoldurma)
            {
                // The gap-filling exercise is a separate child of this canvas, not part of the
                // test view's own tree.
                Children.Add(testPage.gapFillingExersize);
            }

            App.ToolContext.ScreenManager.ChangeScreenMode(ScreenMode.Test);

            GetDrawings($"q_{testPage._currentQuestion.QuestionId}");
        }

        /// <summary>
        /// Like OpenTestPage, but the crop view is centred and the active tool is set to "None".
        /// </summary>
        public void OpenCropPage(Rect rect)
        {
            _tempPageMatrix = zoomControl._currentMatrix;
            ClearCanvas();
            SaveDrawings($"p_{App.ToolContext.CurrentBook.CurrentPage}");

            cropPage = new CropPageView(rect, Bounds.Height, Bounds.Width, zoomControl._currentMatrix);

            Children.Add(cropPage);
            zoomControl.CenterZoom(true);

            App.ToolContext.ScreenManager.ChangeScreenMode(ScreenMode.Crop);
            App.ToolContext.SetTool("None");
        }

        private void CloseCropPage()
        {
            Children.Remove(cropPage);
            App.ToolContext.ClearScreen();
            OpenBookPage(App.ToolContext.CurrentBook.CurrentPage);
            // The saved matrix is applied after OpenBookPage, whose CenterZoom would otherwise
            // replace it.
            zoomControl.setZoomFromMatrix(_tempPageMatrix);
        }
        
        private void NextQuestion()
        {
            // The exercise is taken off the canvas and added back only when the new question is
            // gap-filling.
            Children.Remove(testPage.gapFillingExersize);

            SaveDrawings($"q_{testPage._currentQuestion.QuestionId}");

            testPage.NextQuestion();

            // A null question means there is none after the current one; the screen goes back to
            // BookPage mode without loading drawings.
            if (testPage._currentQuestion != null)//is not last question
            {
                if (testPage._currentQuestion.QuestionType == QuestionType.BoslukDoldurma)
                {
                    Children.Add(testPage.gapFillingExersize);
                }

                GetDrawings($"q_{testPage._currentQuestion.QuestionId}");
            }
            else
            {
                App.ToolContext.ScreenManager.ChangeScreenMode(ScreenMode.BookPage);
            }
        }

        /// <summary>
        /// Mirrors NextQuestion: the current question's drawings are saved, then the view steps
        /// back, returning to BookPage mode when no earlier question exists.
        /// </summary>
        private void PreviousQuestion()
        {
            SaveDrawings($"q_{testPage._currentQuestion.QuestionId}");

            Children.Remove(testPage.gapFillingExersize);

            testPage.PreviousQuesiton();
            if (testPage._currentQuestion != null)
            {
                if (testPage._currentQuestion.QuestionType == QuestionType.BoslukDoldurma)
                {
                    Children.Add(testPage.gapFillingExersize);
                }

                GetDrawings($"q_{testPage._currentQuestion.QuestionId}");
            }
            else
            {
                App.ToolContext.ScreenManager.ChangeScreenMode(ScreenMode.BookPage);
            }
        }
        
        /// <summary>
        /// Shows the question beside its solution over the page; its close button removes it.
        /// </summary>
        private void ShowQuestionAnswer(Question question)
        {
            // Bounds are truncated to whole pixels, e.g. 800.7 becomes 800.
            var questionSolution = new QuestionSolution(question, (int)Bounds.Width, (int)Bounds.Height);
            questionSolution.closeSolutionButton.Click += CloseSolutionScreen;
            Children.Add(questionSolution);
        }

        public void CloseSolutionScreen(object sender, EventArgs e)
        {
            CloseSolution();
        }

        /// <summary>
        /// Removes only the first QuestionSolution found, so each call closes one overlay.
        /// </summary>
        private void CloseSolution()
        {
            Control control = Children.FirstOrDefault(x => x is QuestionSolution);
            Children.Remove(control);
        }

        private void CloseTestPageView()
        {
            // With no current question the last one was already saved by NextQuestion or
            // PreviousQuestion.
            if (testPage._currentQuestion != null)
            {
                SaveDrawings($"q_{testPage._currentQuestion.QuestionId}");
            }

            Children.Remove(testPage.gapFillingExersize);
            Children.Remove(testPage);
            CloseSolution();

            // If the test view's page differs from the current page, CurrentPage is reset to it
            // and ZoomChanged reopens and centres it; otherwise the same page is reopened and its
            // saved zoom restored.
            if (App.ToolContext.CurrentBook.CurrentPage != testPage._pageNumber)
            {
                isBookLoadded = false;
                App.ToolContext.CurrentBook.CurrentPage = testPage._pageNumber;
                ZoomChanged();
            }
            else
            {
                OpenBookPage(App.ToolContext.CurrentBook.CurrentPage);
                zoomControl.setZoomFromMatrix(_tempPageMatrix);
            }
        }
    }
}
