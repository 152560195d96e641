/*
 * Shows a clickable hotspot for one activity item as a bordered box, a polygon from point data, or
 * a shape from path data, scaled to the displayed picture. The shapes are built when the control
 * loads. Pressing the mouse raises ButtonClicked, and clicking a shape fills it with the selected
 * colour until SetDefault clears it. Hover darkens the shape or tints the box, except for
 * TraceAndColour items, whose chosen fill must stay.
 */
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;

namespace AllaNia.ActivityButtons
{
    /// <summary>
    /// Interaction logic for PointAndSayButtonControl.xaml
    /// </summary>
    public partial class PointAndSayButtonControl : UserControl
    {
        public ActivityDetail ActivityDetail;
        public event ActivityDetailButtonClickedEvetnHandler ButtonClicked;
        
        private readonly double _x;
        private readonly double _y;
        private double _coef ;
        private bool _hasPoints;

        public PointAndSayButtonControl(ActivityDetail activityDetail, double x, double y, double coef)
        {
            InitializeComponent();

            ActivityDetail = activityDetail;
            Tag = activityDetail.StartEndPosition;

            _x = x;
            _y = y;

            _coef = coef;

            MouseEnter += ShowHighlight;
            MouseLeave += HideHighlight;

            brdElement.BorderBrush = AppSettingsModel.ActiveButtonColor;
            brdElement.Background = Brushes.Transparent;

            // PreviewMouseDown tunnels, so ButtonClicked is raised before a shape's own MouseDown
            // handler fills it.
            PreviewMouseDown += usrEleman_PreviewMouseDown;

            Loaded += _Loaded;
        }

        void _Loaded(object sender,RoutedEventArgs e)
        {
            if (!string.IsNullOrEmpty(ActivityDetail.Points))
            {
                _hasPoints=true;
                LoadPointImages();
            }

            // When both Points and PathData are present, the path is built second and replaces the
            // polygon as the border's child.
            if (!string.IsNullOrEmpty(ActivityDetail.PathData))
            {
                _hasPoints = true;
                LoadPathData();
            }

        }

        void LoadPointImages()
        {
            Polygon polygon=new Polygon();
            // Points are comma-separated integer x,y pairs, scaled by _coef and then shifted by _x
            // and _y; "40,60" with coef 2, x 30 and y 50 gives (50, 70).
            List<int> ys = ActivityDetail.Points.Split(',').Select(int.Parse).ToList();
            for (var index = 0; index < ys.Count; index = index+2)
            {
                var point = new Point(ys[index]*_coef - _x, ys[index + 1]*_coef - _y);
                polygon.Points.Add(point);
                polygon.MouseDown+=Polygon_MouseDown;
            }
            // A Transparent fill keeps the interior hit-testable, so clicks inside reach the
            // shape.
            polygon.Fill = Brushes.Transparent;
            brdElement.Child = polygon;
            brdElement.BorderBrush = Brushes.Transparent;
        }

        void LoadPathData()
        {
            Path path = new Path();
            path.MouseDown += Polygon_MouseDown;
            path.Fill = Brushes.Transparent;
            var geometry = Geometry.Parse(ActivityDetail.PathData).Clone();
            // Path data is scaled by _coef but, unlike the polygon, not shifted by _x and _y.
            geometry.Transform=new ScaleTransform(_coef,_coef);
            path.Data = geometry;
            brdElement.Child = path;
            brdElement.BorderBrush = Brushes.Transparent;
        }

        void Polygon_MouseDown(object sender, MouseButtonEventArgs args)
        {
            Shape shape = sender as Shape;
            // The fill persists after the click; only SetDefault, or HideHighlight for types other
            // than TraceAndColour, resets it to transparent.
            var geometry = new SolidColorBrush(AppSettingsModel.SelectedColor);
            if (shape != null)
            {
                shape.Fill = geometry;
            }
        }
        
        void usrEleman_PreviewMouseDown(object sender, MouseButtonEventArgs e)
        {
            if (ButtonClicked != null) ButtonClicked(this);
        }

        public void SetDefault()
        {
            Shape shape = brdElement.Child as Shape;
            if (shape == null) return;
            shape.Fill= Brushes.Transparent;
        }

        private void ShowHighlight(object sender, MouseEventArgs e)
        {
            if (_hasPoints)
            {
                // TraceAndColour shapes keep the colour a click gave them, so hover must not
                // overwrite their fill.
                if (ActivityDetail.DetailType == ActivityDetailType.TraceAndColour)
                {
                    return;
                }

                Shape shape = brdElement.Child as Shape;
                if (shape == null) return;
                shape.Fill = new SolidColorBrush(Colors.Black);
                shape.Opacity = 0.2;
            }
            else
            {
                // Without a shape, the whole border is tinted and the path element is brought to
                // full opacity; HideHighlight returns it to 0.8.
                brdElement.Background = AppSettingsModel.ActiveButtonColor;
                brdElement.Opacity = 0.2;
                pathElement.Opacity = 1;
            }
        }

        private void HideHighlight(object sender, MouseEventArgs e)
        {
            if (_hasPoints)
            {
                if (ActivityDetail.DetailType==ActivityDetailType.TraceAndColour)
                {
                    return;
                }
                Shape shape = brdElement.Child as Shape;
                if (shape == null) return;
                shape.Fill = new SolidColorBrush(Colors.Transparent);
                shape.Opacity = 1;
            }
            else
            {
                brdElement.Background = Brushes.Transparent;
                brdElement.Opacity = 1;
                pathElement.Opacity = 0.8;
            }
        }
    }
}
