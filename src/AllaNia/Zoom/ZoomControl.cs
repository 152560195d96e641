/*
 * Pans and zooms a page by keeping one affine matrix, and raises ZoomChanged after each change to
 * it. A pointer press starts a drag, each move adds the movement since the previous event as a
 * translation, and a release ends the drag. The wheel scales by 1.1 or its inverse about the
 * pointer. CenterZoom fits the current book's page size into the control's Width and Height.
 * ZoomChanged is also posted once after the control joins the visual tree.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Input;
using Avalonia.Media;
using Avalonia.Threading;
using AllaNia.Events;
using AllaNia.Zoom.Input;

namespace AllaNia.Zoom
{
    /// <summary>
    /// Pans (drag) and zooms (wheel) the book page; the page and its markers follow _currentMatrix,
    /// and ZoomChanged tells the host each time it changes.
    /// </summary>
    public class ZoomControl : Control
    {
        /// <summary>
        /// Maps page coordinates to control coordinates. Products apply left to right, so a matrix
        /// multiplied on the right acts in control space.
        /// </summary>
        public Matrix _currentMatrix = Matrix.Identity;
        private Point? _panStart;

        public event VoidMethodDelegate ZoomChanged;

        public IDrawTarget DrawTarget { get; set; }
        public IInputTarget InputTarget { get; set; }
        public IZoomServiceState ZoomServiceState { get; set; }

        protected override void OnAttachedToVisualTree(VisualTreeAttachmentEventArgs e)
        {
            base.OnAttachedToVisualTree(e);
            // Posted to the UI dispatcher, so handlers run on a later dispatcher pass instead of
            // inside the attach call.
            Dispatcher.UIThread.Post(() => ZoomChanged?.Invoke());
        }

        public override void Render(DrawingContext context)
        {
            // Transparent, so the control receives the pointer over the whole page area.
            context.FillRectangle(Brushes.Transparent, new Rect(0, 0, Width, Height));
        }

        /// <summary>
        /// Fits the page into the control and centers it.
        /// </summary>
        public void CenterZoom(bool raiseChanged)
        {
            var pageWidth = App.ToolContext.CurrentBook.PageWidth;
            var pageHeight = App.ToolContext.CurrentBook.PageHeight;
            // A zero or negative page size leaves the matrix unchanged and raises no event.
            if (pageWidth <= 0 || pageHeight <= 0)
                return;
            // Example: a 1000x500 control and an 800x1000 page give min(1.25, 0.5) = 0.5. The page
            // becomes 400x500 and is offset by (300, 0).
            var scale = System.Math.Min(Width / pageWidth, Height / pageHeight);
            _currentMatrix = Matrix.CreateScale(scale, scale) *
                             Matrix.CreateTranslation((Width - pageWidth * scale) / 2, (Height - pageHeight * scale) / 2);
            if (raiseChanged)
                ZoomChanged?.Invoke();
        }

        public void setZoomFromMatrix(Matrix matrix)
        {
            _currentMatrix = matrix;
            ZoomChanged?.Invoke();
        }

        protected override void OnPointerWheelChanged(PointerWheelEventArgs e)
        {
            base.OnPointerWheelChanged(e);
            var point = e.GetPosition(this);
            // A positive Delta.Y zooms in; a zero or negative Delta.Y zooms out.
            var factor = e.Delta.Y > 0 ? 1.1 : 1 / 1.1;
            // Moving the pointer to the origin, scaling, and moving it back keeps the page point
            // under the pointer fixed. With the pointer at (100,50) and factor 1.1, (100,50) stays
            // put and (200,50) goes to (210,50).
            setZoomFromMatrix(_currentMatrix * Matrix.CreateTranslation(-point.X, -point.Y) *
                              Matrix.CreateScale(factor, factor) * Matrix.CreateTranslation(point.X, point.Y));
        }

        protected override void OnPointerPressed(PointerPressedEventArgs e)
        {
            base.OnPointerPressed(e);
            // A press of any button starts a pan.
            _panStart = e.GetPosition(this);
        }

        protected override void OnPointerMoved(PointerEventArgs e)
        {
            base.OnPointerMoved(e);
            if (_panStart == null)
                return;
            var point = e.GetPosition(this);
            var delta = point - _panStart.Value;
            // Resetting the start point means each move adds only its own increment, not the total
            // since the press.
            _panStart = point;
            setZoomFromMatrix(_currentMatrix * Matrix.CreateTranslation(delta.X, delta.Y));
        }

        protected override void OnPointerReleased(PointerReleasedEventArgs e)
        {
            base.OnPointerReleased(e);
            _panStart = null;
        }
    }
}
