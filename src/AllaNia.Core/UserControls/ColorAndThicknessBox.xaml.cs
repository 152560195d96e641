/*
 * Lets the user pick a drawing color and a stroke thickness from two palettes, and reports each
 * pick through the ColorSelected and ThicknessSelected events. On Loaded it collects the palette
 * buttons and the ellipses inside the thickness buttons into lists, sets the layout direction, and
 * highlights the current choice. The highlight is read from AppSettingsModel, not from the click.
 * So after a click, the highlight shows whatever that model holds once the event handlers have
 * run.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Shapes;
using AllaNia.Core.Events;
using AllaNia.Core.Extensions;
using AllaNia.Core.Models;

namespace AllaNia.Core.UserControls
{
    public partial class ColorAndThicknessBox
    {
        /// <summary>
        /// The constructor only records the layout flag and hides palettes that are not wanted. The
        /// lists and orientations are set up later, in the Loaded handler.
        /// </summary>
        public ColorAndThicknessBox(bool isHorizantal = false, bool showColorPallete = true, bool showThicknessPallette = true)
        {
            InitializeComponent();
            Loaded += ColorAndThicknessBox_Loaded;
            _isHorizantal = isHorizantal;

            colorBox.Visibility = showColorPallete ? Visibility.Visible : Visibility.Collapsed;
            thicknessBox.Visibility = showThicknessPallette ? Visibility.Visible : Visibility.Collapsed;
        }

        /// <summary>
        /// These lists are filled on Loaded. Until then they are empty, so the highlight methods
        /// change nothing.
        /// </summary>
        private readonly List<Button> _colorButtonList = new List<Button>();
        private readonly List<Ellipse> _thicknessEllipseList = new List<Ellipse>();

        private Ellipse _clickedEllipse;

        private readonly bool _isHorizantal;
        private static readonly Orientation PanelOrientation;

        public event ThicknessSelectedEventHandler ThicknessSelected;
        public event ColorSelectedEventHandler ColorSelected;

        private void ColorAndThicknessBox_Loaded(object sender, RoutedEventArgs e)
        {
            brdBackground.SetBg();

            // Only direct Button children are collected; any other kind of child is skipped.
            foreach (var child in colorBox.Children)
            {
                var btn = child as Button;
                if (btn != null) _colorButtonList.Add(btn);
            }
            
            foreach (var child in thicknessBox.Children)
            {
                // A thickness button counts only if its Content is an Ellipse. The ellipse's Width
                // is the thickness value that button stands for.
                var ellipse = (child as Button)?.Content as Ellipse;
                if (ellipse != null) _thicknessEllipseList.Add(ellipse);
            }

            // Horizontal mode puts each palette in a row and sets mainBox to vertical. Vertical
            // mode swaps all three.
            if (_isHorizantal)
            {
                thicknessBox.Orientation = Orientation.Horizontal;
                colorBox.Orientation = Orientation.Horizontal;
                mainBox.Orientation = Orientation.Vertical;
            }
            else
            {
                thicknessBox.Orientation = Orientation.Vertical;
                colorBox.Orientation = Orientation.Vertical;
                mainBox.Orientation = Orientation.Horizontal;
            }
            HighlightSelectedColor();
            HighlightSelectedThickness();
        }

        private void HighlightSelectedThickness()
        {
            foreach (var ellipse in _thicknessEllipseList)
            {
                // This is an exact match via Equals. An ellipse with Width 4 is filled with the
                // selected color only when SelectedThickness equals 4, so the filled ellipse also
                // previews the current color.
                ellipse.Fill = Equals(ellipse.Width, AppSettingsModel.SelectedThickness) ? AppSettingsModel.SelectedColor.ToBrush() : AppSettingsModel.DefaultButtonColor;
            }
        }

        private void HighlightSelectedColor()
        {
            foreach (var button in _colorButtonList)
            {
                // Each collected button's Background must be a SolidColorBrush, or this cast
                // throws. The button matching the selected color gets a visible border; the rest
                // get a transparent one.
                button.BorderBrush = ((SolidColorBrush)button.Background).Color == AppSettingsModel.SelectedColor ? AppSettingsModel.DefaultButtonColor : Colors.Transparent.ToBrush();
            }

            // Thickness ellipses are painted in the selected color, so they must be refreshed
            // whenever the color changes.
            HighlightSelectedThickness();
        }

        private void thickness_click(object sender, RoutedEventArgs e)
        {
            // The ellipse's Width is sent as the thickness. If Content is not an Ellipse, no event
            // is raised, but the highlight is still refreshed.
            _clickedEllipse = ((Button)sender)?.Content as Ellipse;
            if (_clickedEllipse != null)
                ThicknessSelected?.Invoke(_clickedEllipse.Width);
            HighlightSelectedThickness();
        }

        private void color_Click(object sender, RoutedEventArgs e)
        {
            var btn = ((Button) sender);
            // A background that is not a SolidColorBrush raises no event.
            var brush = btn.Background as SolidColorBrush;
            if (brush != null)
                ColorSelected?.Invoke((brush).Color);
            HighlightSelectedColor();
        }
    }
}
