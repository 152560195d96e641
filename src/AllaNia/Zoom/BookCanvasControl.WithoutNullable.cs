/*
 * A canvas that hosts a book page image, question icons, gap-filling controls and the test and
 * crop views, all kept aligned to one zoom matrix. Each time the width or height changes to a
 * nonzero value, it rebuilds a ZoomControl child. That control's ZoomChanged callback first
 * subscribes to the current book's navigation events, then either opens the current page or
 * reapplies the matrix to the children. Navigation saves the shapes drawn on the current page or
 * question to a JSON file keyed "p_{page}" or "q_{questionId}", clears them, and loads the
 * drawings for the target. Entering test or crop mode stores the page matrix so that closing can
 * restore the zoom.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Input;
using Avalonia.Interactivity;
using Avalonia.Media;
using Avalonia.Media.Imaging;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using AllaNia.Enums;
using AllaNia.Models;
using AllaNia.Services;
using AllaNia.UserControls;
using AllaNia.ViewModels.Core;
using AllaNia.ViewModels.Editor.Serializer;
using AllaNia.Views.BookPage;
using AllaNia.Views.Crop;
using AllaNia.Views.Test;
using AllaNia.Views.UserControls;
using AllaNia.Zoom.Input;

namespace AllaNia.Zoom
{
    public partial class BookCanvasControl : Canvas
    {
        /// <summary>
        /// This value is handed to each ZoomControl built in InkCanvas_Changed, so a new value
        /// reaches the zoom control only when the next size change rebuilds it.
        /// </summary>
        public static readonly DirectProperty<BookCanvasControl, IZoomServiceState> ZoomServiceStateProperty =
        AvaloniaProperty.RegisterDirect<BookCanvasControl, IZoomServiceState>(
            nameof(ZoomServiceState),
            o => o.ZoomServiceState,
            (o, v) => o.ZoomServiceState = v,
            unsetValue: default(IZoomServiceState), // Initial value
            defaultBindingMode: Avalonia.Data.BindingMode.OneWay);

        /// <summary>
        /// Like ZoomServiceState, this is copied into the ZoomControl only when a size change
        /// rebuilds it.
        /// </summary>
        public static readonly DirectProperty<BookCanvasControl, IInputTarget> InputTargetProperty =
        AvaloniaProperty.RegisterDirect<BookCanvasControl, IInputTarget>(
            nameof(InputTarget),
            o => o.InputTarget,
            (o, v) => o.InputTarget = v,
            unsetValue: default(IInputTarget), // Initial value
            defaultBindingMode: Avalonia.Data.BindingMode.OneWay);

        private IZoomServiceState _zoomServiceState;
        public IZoomServiceState ZoomServiceState
        {
            get { return _zoomServiceState; }
            set { SetAndRaise(ZoomServiceStateProperty, ref _zoomServiceState, value); }
        }

        private IInputTarget _inputTarget;
        public IInputTarget InputTarget
        {
            get { return _inputTarget; }
            set { SetAndRaise(InputTargetProperty, ref _inputTarget, value); }
        }

        public static readonly DirectProperty<BookCanvasControl, IDrawTarget> DrawTargetProperty =
        AvaloniaProperty.RegisterDirect<BookCanvasControl, IDrawTarget>(
            nameof(DrawTarget),
            o => o.DrawTarget,
            (o, v) => o.DrawTarget = v,
            unsetValue: default(IDrawTarget), // Initial value
            defaultBindingMode: Avalonia.Data.BindingMode.OneWay);

        /// <summary>
        /// Passed as the DrawTarget of each rebuilt ZoomControl.
        /// </summary>
        public static readonly DirectProperty<BookCanvasControl, IDrawTarget> ZoomDrawTargetProperty =
        AvaloniaProperty.RegisterDirect<BookCanvasControl, IDrawTarget>(
            nameof(ZoomDrawTarget),
            o => o.ZoomDrawTarget,
            (o, v) => o.ZoomDrawTarget = v,
            unsetValue: default(IDrawTarget), // Initial value
            defaultBindingMode: Avalonia.Data.BindingMode.OneWay);


        private IDrawTarget _drawTarget;
        public IDrawTarget DrawTarget
        {
            get { return _drawTarget; }
            set { SetAndRaise(DrawTargetProperty, ref _drawTarget, value); }
        }

        private IDrawTarget _zoomDrawTarget;
        public IDrawTarget ZoomDrawTarget
        {
            get { return _zoomDrawTarget; }
            set { SetAndRaise(ZoomDrawTargetProperty, ref _zoomDrawTarget, value); }
        }

        /// <summary>
        /// Stays true until the first ZoomChanged call subscribes to the book's events, so later
        /// calls do not subscribe the handlers a second time.
        /// </summary>
        public bool firtsLoad { get; set; } = true;


        public ZoomControl zoomControl { get; set; }
        public BookPageView bookImage { get; set; }
        public TestPageView testPage { get; set; }
        public CropPageView cropPage { get; set; }

        /// <summary>
        /// Subscribing to PropertyChanged is what creates the zoom control once a size arrives. The
        /// book is built from an empty string and loaded at once, so BookInfo and BookQuestions are
        /// available before any page opens.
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
        /// False until OpenBookPage accepts a page. While it is false, ZoomChanged opens the
        /// current page instead of transforming the children, and CloseTestPageView resets it to
        /// force that reload.
        /// </summary>
        public bool isBookLoadded { get; set; }

        public BookModel Book { get; set; }
        private void InkCanvas_Changed(object sender, AvaloniaPropertyChangedEventArgs e)
        {
            // Only size changes matter here, and a zero width or height skips the rebuild so the
            // zoom control never gets a zero size.
            if (e.Property.Name == "Width" || e.Property.Name == "Height")
            {
                if (Width != 0 && Height != 0)
                {
                    // The old zoom control is removed before a new one sized to the canvas is
                    // added, which keeps one zoom control per canvas size.
                    Children.Remove(zoomControl);
                    // ZIndex 1 keeps the zoom control above children left at the default ZIndex,
                    // such as the page image, while gap-filling controls use 999 to stay above it.
                    zoomControl = new ZoomControl
                    {
                        DrawTarget = _zoomDrawTarget,
                        InputTarget = _inputTarget,
                        ZoomServiceState = _zoomServiceState,
                        Width = this.Width,
                        Height = this.Height,
                        ZIndex = 1
                    };
                    zoomControl.ZoomChanged += ZoomChanged;
                    Children.Add(zoomControl);
                }
            }
        }

        public void ZoomChanged()
        {
            // First call only: wires navigation, test and crop events from the current book to
            // this canvas.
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

            // Before any page is shown, this opens the current page and centers the zoom, then
            // returns without transforming anything.
            if (!isBookLoadded)
            {
                OpenBookPage(App.ToolContext.CurrentBook.CurrentPage);
                zoomControl.CenterZoom(true);
                return;
            }


            // The origin is set to the top-left corner so the zoom matrix maps from the page's own
            // corner rather than its center.
            bookImage.RenderTransformOrigin = new RelativePoint(new Point(0, 0), RelativeUnit.Relative);
            bookImage.RenderTransform = new MatrixTransform(zoomControl._currentMatrix);


            // Question icons and gap-filling controls are the only children that receive the
            // matrix here; the page image is handled above.
            for (int i = 0; i < Children.Count; i++)
            {
                var x = Children[i] as QuestionMark;
                if (x != null)
                {
                    x.SetTransform(zoomControl._currentMatrix);
                }

                var y = Children[i] as GapFillingControl;
                if (y != null)
                {
                    y.SetTransform(zoomControl._currentMatrix);
                }
            }
            // The test and crop views follow the zoom only while their own screen mode is active.
            if (testPage != null && App.ToolContext.ScreenManager.ScreenMode == Models.Settings.ScreenMode.Test)
            {
                testPage.SetTransform(zoomControl._currentMatrix);
            }

            if (cropPage != null && App.ToolContext.ScreenManager.ScreenMode == Models.Settings.ScreenMode.Crop)
            {
                cropPage.SetTransform(zoomControl._currentMatrix);
            }
        }

        public void ClearCanvas()
        {
            // The matches are copied into a list first because removing items from Children while
            // enumerating it would change the collection mid-loop; the test and crop views are not
            // removed here.
            var items = Children.Where(x => x is AllaNia.Views.UserControls.QuestionMark || x is AllaNia.UserControls.GapFillingControl).ToList();
            foreach (var item in items)
            {
                Children.Remove(item);
            }
            Children.Remove(bookImage);
        }

        private Matrix _tempPageMatrix;

        private void SaveDrawings(string key, bool clearScreen = true)
        {
            // The file is written when shapes exist or a file already exists. Erasing everything
            // on a previously saved page overwrites its file with an empty list, while a page that
            // was never drawn on gets no file.
            if (App.ToolContext.DocumentContainer.ContainerView.CurrentContainer.Shapes.Any() || File.Exists(CommonService.GetUserFilesPath(key)))
            {
                JsonSerializer.ToJsonFile(CommonService.GetUserFilesPath(key), App.ToolContext.DocumentContainer.ContainerView?.CurrentContainer.Shapes);
            }

            if (clearScreen == true)
            {
                App.ToolContext.ClearScreen();
            }
        }

        private void GetDrawings(string key)
        {
            var path = CommonService.GetUserFilesPath(key);
            if (File.Exists(path))
            {
                // Loaded shapes are appended to the current container, so callers clear the screen
                // first (SaveDrawings does) to avoid duplicating shapes.
                var items = JsonSerializer.FromJsonFile<IList<IBaseShape>>(path);

                foreach (var item in items)
                {
                    App.ToolContext.DocumentContainer.ContainerView?.CurrentContainer.Shapes.Add(item);
                }

                // Marking the container dirty and invoking Redraw makes the appended shapes
                // render.
                App.ToolContext.DocumentContainer?.ContainerView?.CurrentContainer.MarkAsDirty(forceShapeChange: true);
                App.ToolContext.DocumentContainer?.ContainerView?.InputService?.Redraw?.Invoke();
            }
        }

        public void OpenBookPage(int pageNumber)
        {
            // Accepts only FirstPage < pageNumber <= LastPage. For example, with FirstPage 0 and
            // LastPage 120, pages 1 to 120 open, and 0 or 121 return with nothing changed.
            if (pageNumber > Book.BookInfo.LastPage || pageNumber <= Book.BookInfo.FirstPage) return;

            ClearCanvas();
            // CurrentPage is set before ReplaceQuestionIcon, which filters questions by it.
            App.ToolContext.CurrentBook.CurrentPage = pageNumber;
            bookImage = new BookPageView(pageNumber);
            // The book's page size is taken from the loaded image's size.
            App.ToolContext.CurrentBook.PageWidth = bookImage._pageImage.Source.Size.Width;
            App.ToolContext.CurrentBook.PageHeight = bookImage._pageImage.Source.Size.Height;
            Children.Add(bookImage);
            isBookLoadded = true;
            ReplaceQuestionIcon();
            // CenterZoom runs after the page is added, so callers that restore a saved matrix must
            // call setZoomFromMatrix after this method.
            zoomControl.CenterZoom(true);
            GetDrawings($"p_{pageNumber}");
        }

        private void GotoPage(int pageNumber)
        {
            // The same range check runs before saving, so an out-of-range target leaves the
            // current page's drawings on screen.
            if (pageNumber > Book.BookInfo.LastPage || pageNumber <= Book.BookInfo.FirstPage) return;
            SaveDrawings($"p_{App.ToolContext.CurrentBook.CurrentPage}");
            OpenBookPage(pageNumber);
        }

        public void GetNextPage()
        {
            // In test mode, the next and previous actions step through questions instead of pages.
            if (App.ToolContext.ScreenManager.ScreenMode == Models.Settings.ScreenMode.Test)
            {
                NextQuestion();
                return;
            }
            if (App.ToolContext.CurrentBook.CurrentPage == Book.BookInfo.LastPage) return;
            SaveDrawings($"p_{App.ToolContext.CurrentBook.CurrentPage}");
            App.ToolContext.CurrentBook.CurrentPage++;
            OpenBookPage(App.ToolContext.CurrentBook.CurrentPage);
        }
        public void GetPreviousPage()
        {
            if (App.ToolContext.ScreenManager.ScreenMode == Models.Settings.ScreenMode.Test)
            {
                PreviousQuestion();
                return;
            }
            // The lower limit is FirstPage + 1 because OpenBookPage rejects FirstPage itself.
            if (App.ToolContext.CurrentBook.CurrentPage == Book.BookInfo.FirstPage + 1) return;
            SaveDrawings($"p_{App.ToolContext.CurrentBook.CurrentPage}");
            App.ToolContext.CurrentBook.CurrentPage--;
            OpenBookPage(App.ToolContext.CurrentBook.CurrentPage);
        }
        public void ReplaceQuestionIcon()
        {
            // One icon per question on the current page; a fill-in-the-gap question
            // (BoslukDoldurma) also gets an input control at ZIndex 999 so it sits above the zoom
            // control.
            var questions = Book.BookQuestions.Where(x => x.Page == App.ToolContext.CurrentBook.CurrentPage);

            foreach (var item in questions)
            {
                var icon = new QuestionMark(item);
                icon.QuestionClicked += OpenTestPage;
                Children.Add(icon);
                icon.SetTransform(zoomControl._currentMatrix);

                if (item.QuestionType == QuestionType.BoslukDoldurma)
                {
                    var gapFilling = new GapFillingControl(item);
                    gapFilling.ZIndex = 999;
                    Children.Add(gapFilling);
                    gapFilling.SetTransform(zoomControl._currentMatrix);
                }
            }
        }


        public void OpenTestPage(Question question)
        {
            // The page's matrix is kept so CloseTestPageView can return to the same zoom.
            _tempPageMatrix = zoomControl._currentMatrix;
            ClearCanvas();
            // This saves and clears the page's drawings, so the test starts on an empty drawing
            // layer.
            SaveDrawings($"p_{App.ToolContext.CurrentBook.CurrentPage}");
            testPage = new TestPageView(Book, App.ToolContext.CurrentBook.CurrentPage, question, Bounds.Height, Bounds.Width, zoomControl._currentMatrix);
            Children.Add(testPage);
            if (question.QuestionType == QuestionType.BoslukDoldurma)
            {
                Children.Add(testPage.gapFillingExersize);
            }

            App.ToolContext.ScreenManager.ChangeScreenMode(Models.Settings.ScreenMode.Test);
            // Drawings are keyed by the test page's current question rather than the argument,
            // because TestPageView decides which question is shown.
            GetDrawings($"q_{testPage._currentQuestion.QuestionId}");
        }


        public void OpenCropPage(Rect rect)
        {
            // As with the test page, the matrix and the page drawings are stored before the crop
            // view takes over.
            _tempPageMatrix = zoomControl._currentMatrix;
            ClearCanvas();
            SaveDrawings($"p_{App.ToolContext.CurrentBook.CurrentPage}");
            cropPage = new CropPageView(rect, Bounds.Height, Bounds.Width, zoomControl._currentMatrix);
            Children.Add(cropPage);
            zoomControl.CenterZoom(true);
            App.ToolContext.ScreenManager.ChangeScreenMode(Models.Settings.ScreenMode.Crop);

            // The tool is reset to "None" on entering crop mode.
            App.ToolContext.SetTool("None");

        }

        private void CloseCropPage()
        {
            Children.Remove(cropPage);
            // Drawings made on the crop view are cleared without being saved. OpenBookPage then
            // reloads the page drawings and recenters, and the saved matrix is applied afterwards
            // so it wins over the centering.
            App.ToolContext.ClearScreen();
            OpenBookPage(App.ToolContext.CurrentBook.CurrentPage);
            zoomControl.setZoomFromMatrix(_tempPageMatrix);
        }
        private void NextQuestion()
        {
            // The gap-filling control belongs to the current question, so it is removed before
            // advancing and added back only if the new question is of that type.
            Children.Remove(testPage.gapFillingExersize);
            SaveDrawings($"q_{testPage._currentQuestion.QuestionId}");
            testPage.NextQuestion();
            if (testPage._currentQuestion != null)
            {
                if (testPage._currentQuestion.QuestionType == QuestionType.BoslukDoldurma)
                {
                    Children.Add(testPage.gapFillingExersize);
                }
                GetDrawings($"q_{testPage._currentQuestion.QuestionId}");
            }
            else
                App.ToolContext.ScreenManager.ChangeScreenMode(Models.Settings.ScreenMode.BookPage);
        }
        private void PreviousQuestion()
        {
            // Saving happens before the question changes, so the drawings are stored under the
            // question they were made on.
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
                App.ToolContext.ScreenManager.ChangeScreenMode(Models.Settings.ScreenMode.BookPage);
        }

        /// <summary>
        /// Event-handler form of CloseSolution, for subscribing to a solution view's close event.
        /// </summary>
        public void CloseSolutionScreen(object sender, EventArgs e)
        {
            CloseSolution();
        }

        private void CloseSolution()
        {
            // Removes the first QuestionSolution child if there is one.
            var solutionControl = Children.FirstOrDefault(x => x is QuestionSolution);
            Children.Remove(solutionControl);
        }

        private void CloseTestPageView()
        {
            // After NextQuestion or PreviousQuestion runs past the end, the current question is
            // null and its drawings were already saved there.
            if (testPage._currentQuestion != null)
            {
                SaveDrawings($"q_{testPage._currentQuestion.QuestionId}");
            }
            Children.Remove(testPage.gapFillingExersize);
            Children.Remove(testPage);
            CloseSolution();

            // If the current page no longer matches the test's page, clearing isBookLoadded makes
            // ZoomChanged reopen that page and center it. Otherwise the page is reopened and the
            // zoom saved on entering the test is restored.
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
