/*
 * Draws one page and records freehand input on it. A press starts a PainterStroke with the current
 * colour and thickness from AppSettingsModel and adds it to the page's shape list at once; moves
 * append points to it, and a release ends it. No stroke starts while the tool is ToolNames.None.
 * Page property changes, shape list changes and InputService.Redraw all cause a repaint, and
 * Render paints the background pattern and then every stroke.
 */
using System.Linq;
using Avalonia;
using Avalonia.Controls;
using Avalonia.Input;
using Avalonia.Media;
using AllaNia.Enums;
using AllaNia.Models;
using AllaNia.Tools;
using AllaNia.ViewModels.WhiteBoard;

namespace AllaNia.Views.WhiteBoard
{
    /// <summary>
    /// A page of the whiteboard, the notes or the layer over the book: draws its background and the
    /// lines drawn on it with the pen colour and thickness of AppSettingsModel.
    /// </summary>
    public class PainterView : Control
    {
        private const double GridSize = 30;
        private PainterStroke _stroke;

        public PainterView()
        {
            // Strokes dragged past the edge are cut off at the control's bounds.
            ClipToBounds = true;
        }

        private PainterViewModel Page => DataContext as PainterViewModel;

        protected override void OnDataContextChanged(System.EventArgs e)
        {
            base.OnDataContextChanged(e);
            if (Page != null)
            {
                Page.PropertyChanged += (sender, args) => InvalidateVisual();
                Page.CurrentContainer.Shapes.CollectionChanged += (sender, args) => InvalidateVisual();
                // Hands this view's repaint to the page's redraw hook, so other code can ask for a
                // redraw through the view model.
                Page.InputService.Redraw = InvalidateVisual;
            }
            InvalidateVisual();
        }

        protected override void OnPointerPressed(PointerPressedEventArgs e)
        {
            base.OnPointerPressed(e);
            if (Page == null || App.ToolContext.CurrentTool == ToolNames.None)
                return;
            _stroke = new PainterStroke { Color = AppSettingsModel.SelectedColor, Thickness = AppSettingsModel.SelectedThickness };
            _stroke.Points.Add(e.GetPosition(this));
            Page.CurrentContainer.Shapes.Add(_stroke);
            // Capturing the pointer keeps moves and the release arriving here when a drag leaves
            // the control.
            e.Pointer.Capture(this);
        }

        protected override void OnPointerMoved(PointerEventArgs e)
        {
            base.OnPointerMoved(e);
            if (_stroke == null)
                return;
            // Adding a point does not raise the shape list's change event, so the view repaints by
            // hand.
            _stroke.Points.Add(e.GetPosition(this));
            InvalidateVisual();
        }

        protected override void OnPointerReleased(PointerReleasedEventArgs e)
        {
            base.OnPointerReleased(e);
            _stroke = null;
            e.Pointer.Capture(null);
        }

        public override void Render(DrawingContext context)
        {
            // Transparent, so the pointer is caught over the whole page.
            context.FillRectangle(Brushes.Transparent, new Rect(Bounds.Size));
            if (Page == null)
                return;
            DrawBackground(context, Page.BackgroundType);

            foreach (var stroke in Page.CurrentContainer.Shapes.OfType<PainterStroke>())
            {
                var pen = new Pen(new SolidColorBrush(stroke.Color), stroke.Thickness, lineCap: PenLineCap.Round, lineJoin: PenLineJoin.Round);
                for (var i = 1; i < stroke.Points.Count; i++)
                    context.DrawLine(pen, stroke.Points[i - 1], stroke.Points[i]);
                // A press with no move leaves one point, which is drawn as a dot with a diameter
                // of Thickness.
                if (stroke.Points.Count == 1)
                    context.DrawEllipse(pen.Brush, null, stroke.Points[0], stroke.Thickness / 2, stroke.Thickness / 2);
            }
        }

        private void DrawBackground(DrawingContext context, BackgroundTypes backgroundType)
        {
            var pen = new Pen(Brushes.LightSteelBlue, 1);
            var width = Bounds.Width;
            var height = Bounds.Height;
            switch (backgroundType)
            {
                case BackgroundTypes.Squared:
                    // Lines start one cell in, at 30, 60, 90 and so on, so no line lies on the top
                    // or left edge.
                    for (var x = GridSize; x < width; x += GridSize)
                        context.DrawLine(pen, new Point(x, 0), new Point(x, height));
                    for (var y = GridSize; y < height; y += GridSize)
                        context.DrawLine(pen, new Point(0, y), new Point(width, y));
                    break;
                case BackgroundTypes.Lined:
                    for (var y = GridSize; y < height; y += GridSize)
                        context.DrawLine(pen, new Point(0, y), new Point(width, y));
                    break;
                case BackgroundTypes.Dotted:
                    for (var x = GridSize; x < width; x += GridSize)
                        for (var y = GridSize; y < height; y += GridSize)
                            context.DrawEllipse(Brushes.SlateGray, null, new Point(x, y), 1.5, 1.5);
                    break;
                case BackgroundTypes.Izometrik:
                    // Columns are 0.866 × 30 ≈ 25.98 apart, and every odd column starts 15 lower,
                    // so its dots sit halfway between those of its neighbours.
                    var step = GridSize * 0.866;
                    for (var x = 0.0; x < width; x += step)
                        for (var y = (int)(x / step) % 2 == 0 ? 0.0 : GridSize / 2; y < height; y += GridSize)
                            context.DrawEllipse(Brushes.SlateGray, null, new Point(x, y), 1.5, 1.5);
                    break;
                case BackgroundTypes.Music:
                    for (var top = GridSize * 2; top + GridSize * 2 < height; top += GridSize * 4)
                        for (var line = 0; line < 5; line++)
                            context.DrawLine(pen, new Point(0, top + line * GridSize / 3), new Point(width, top + line * GridSize / 3));
                    break;
            }
        }
    }
}
