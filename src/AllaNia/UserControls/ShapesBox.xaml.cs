/*
 * Offers a set of shape buttons, stores the clicked button's Shapes value in
 * AppSettingsModel.SelectedShape and highlights the matching path. ShapesPanelOrientation and the
 * highlight are applied only on Loaded, so the orientation must be set before then.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Shapes;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;


namespace AllaNia.UserControls
{
    public partial class ShapesBox : UserControl
    {
        List<Path> _shapePathsList =  new List<Path>();
        public Orientation ShapesPanelOrientation;
        public ShapesBox()
        {
            InitializeComponent();
            Loaded += ShapesBox_Loaded;
        }

        private void ShapesBox_Loaded(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SetBg(brdBackground);
            shapesPanel.Orientation = ShapesPanelOrientation;

            _shapePathsList = new List<Path> { pathLine, pathCircle, pathTriangle, pathSquare, pathPentagon, pathHexagon, pathStar, pathPolyLine, pathRectangle };

            HighlightSelectedShape();
        }

        private void HighlightSelectedShape()
        {
            foreach (var path in _shapePathsList)
            {
                // Each path's Tag holds a Shapes value; paths equal to the stored selection get
                // the active colour and all others the default.
                if ((Shapes)path.Tag == AppSettingsModel.SelectedShape)
                    path.Fill = AppSettingsModel.ActiveButtonColor;
                else
                    path.Fill = AppSettingsModel.DefaultButtonColor;
            }
        }
        private void btnSelectShape_Click(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SelectedShape = (Shapes)((Button)sender).Tag;

            HighlightSelectedShape();

            // Choosing Freehand updates the setting and the highlight without raising
            // ShapeChangedEventHandler; any other choice raises it, even when it repeats the
            // current shape.
            if (AppSettingsModel.SelectedShape != Shapes.Freehand)
                ShapeChangedEventHandler?.Invoke();
        }

        public event VoidMethodDelegate ShapeChangedEventHandler;
    }
}
