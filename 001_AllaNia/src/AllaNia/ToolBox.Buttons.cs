using System.Windows;
using AllaNia.Core.Enums;
using LeftRightAlignment = System.Windows.Forms.LeftRightAlignment;

namespace AllaNia
{
    /// <summary>
    /// The drawing buttons of the palette and of the bar: each opens its box and tells the owner
    /// of the board through the toolbox's events.
    /// </summary>
    public partial class ToolBox
    {
        private void btnKalem_Click(object sender, RoutedEventArgs e)
        {
            OpenColorAndThicknessBox(ToolMode.Pen, btnSubBoxPen.PointToScreen(new Point(0, 0)));
            PenToolSelected?.Invoke();
        }

        private void btnMarker_Click(object sender, RoutedEventArgs e)
        {
            OpenColorAndThicknessBox(ToolMode.Marker, btnSubBoxMarker.PointToScreen(new Point(0, 0)));
            PenToolSelected?.Invoke();
        }

        private void btnEraser_Click(object sender, RoutedEventArgs e)
        {
            OpenEraserSizeBox(btnSubBoxEraser.PointToScreen(new Point(0, 0)), LeftRightAlignment.Right);
            EraserToolSelected?.Invoke();
        }

        private void btnAddNote_Click(object sender, RoutedEventArgs e)
        {
            OpenSelectPageBox(btnSubBoxAddNote.PointToScreen(new Point(0, 0)), LeftRightAlignment.Right);
        }

        private void btnEmptyPage_Click(object sender, RoutedEventArgs e)
        {
            AddEmptyPageEventHandler?.Invoke();
        }

        private void btnUndo_Click(object sender, RoutedEventArgs e)
        {
            UndoDrawingEventHandler?.Invoke();
        }

        private void btnRedo_Click(object sender, RoutedEventArgs e)
        {
            RedoDrawingEventHandler?.Invoke();
        }
    }
}
