using System.Windows;
using AllaNia.Core.Enums;
using AllaNia.Core.Models;
using AllaNia.Core.UserControls;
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

        /// <summary>
        /// With two pages shown the user picks the note's page; with one, the note goes to it (the
        /// page box's second page would be empty, with no page behind it).
        /// </summary>
        private void btnAddNote_Click(object sender, RoutedEventArgs e)
        {
            if (AppSettingsModel.CurrentAndNextPage?.Item2 == null)
            {
                AddNoteEventHandler?.Invoke(MainWindow.TmpPageNo);
                return;
            }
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

        /// <summary>
        /// Clears the screen's drawings, as the eraser box's clear-all does.
        /// </summary>
        private void clearScreen_Click(object sender, RoutedEventArgs e)
        {
            ClearDrawingsEventHandler?.Invoke();
        }

        /// <summary>
        /// A pinned toolbox stays where it is; pressing again makes it movable.
        /// </summary>
        private void btnPinToolBox_Click(object sender, RoutedEventArgs e)
        {
            ToolBoxPinned = !ToolBoxPinned;
        }

        /// <summary>
        /// Opens the timer beside the palette (above the bar), or closes it when it is open.
        /// </summary>
        private void btnTimerControl_Click(object sender, RoutedEventArgs e)
        {
            if (_activeRightSubToolBox == SubToolBoxType.TimerBox)
            {
                DisposeAltPalet(LeftRightAlignment.Right);
                return;
            }
            SetSubTool(new TimerControl
            {
                VerticalAlignment = VerticalAlignment.Center,
                HorizontalAlignment = HorizontalAlignment.Left,
                Margin = SubToolBox
                    ? new Thickness(btnSubBoxSettings.PointToScreen(new Point(0, 0)).X, 0, 0, grdSubBoxMainTool.ActualHeight)
                    : _subBoxThickness
            }, LeftRightAlignment.Right);
            _activeRightSubToolBox = SubToolBoxType.TimerBox;
        }
    }
}
