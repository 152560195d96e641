/*
 * Lets the user pick an eraser size, switch to the smart eraser or clear everything. The chosen
 * size is written to the shared AppSettingsModel, and each action is announced through a
 * parameterless event. On Loaded the control applies the shared background, gathers the seven size
 * ellipses and colours the one whose Tag matches the stored size. PanelOrientation is read only
 * then, so it must be set before the control loads.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Shapes;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;

namespace AllaNia.UserControls
{
    public partial class EraserSizeBox : UserControl
    {

        private List<Ellipse> _eraserSizeEllipseList = new List<Ellipse>();
        public Orientation PanelOrientation;

        public EraserSizeBox() 
        {
            InitializeComponent();
            Loaded += EraserSizeBox_Loaded;
        }

        private void EraserSizeBox_Loaded(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SetBg(brdBackground);

            // The ellipses are collected only once the control has loaded, so the list stays empty
            // until then and highlighting before that point changes nothing.
            _eraserSizeEllipseList = new List<Ellipse> { elips1H, elips2H, elips3H, elips4H, elips5H, elips6H, elips7H };

            HighlightSelectedEraserSize();
            pnlEraserShape.Orientation = PanelOrientation;
        
        }

        private void HighlightSelectedEraserSize()
        {
            foreach (var ellipse in _eraserSizeEllipseList)
            {
                if(Convert.ToInt32(ellipse.Tag) == AppSettingsModel.SelectedEraserSize)
                    ellipse.Fill = AppSettingsModel.ActiveButtonColor;
                else
                    ellipse.Fill = AppSettingsModel.DefaultButtonColor;
            }
        }
        private void eraserSize_click(object sender, RoutedEventArgs e)
        {
            // The clicked button's Tag holds the size as text, for example "3" becomes 3. Clicking
            // the size that is already selected returns before any event or recolouring happens.
            var selectedEraserSize = int.Parse(((Button)sender).Tag.ToString());

            if (AppSettingsModel.SelectedEraserSize == selectedEraserSize)
                return;
            
            AppSettingsModel.SelectedEraserSize = selectedEraserSize;
            EraserSizeSelectedEventHandler?.Invoke();

            HighlightSelectedEraserSize();
        }
        private void BtnSmartEraser_OnClick(object sender, RoutedEventArgs e)
        {
            MainWindow.TmpToolMode = ToolMode.Eraser;
            SmartEraserSelectedEventHandler?.Invoke();
        }

        private void btnClearAll_Click(object sender, RoutedEventArgs e)
        {
            ClearAllEventHandler?.Invoke();
        }

        public event VoidMethodDelegate SmartEraserSelectedEventHandler;
        public event VoidMethodDelegate EraserSizeSelectedEventHandler;
        public event VoidMethodDelegate ClearAllEventHandler;

    }
}
