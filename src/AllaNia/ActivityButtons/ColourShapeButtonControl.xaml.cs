/*
 * Shows one activity item as a clickable area. On load it sets an embedded PNG as the image and,
 * when the ActivityDetail carries point or path data, builds a transparent polygon or path scaled
 * by the coefficient. Every mouse press on the control raises ButtonClicked through the tunnelling
 * preview event, and a press on a built shape then fills that shape with the currently selected
 * colour. SetBgColor colours the shapes when any exist, and otherwise colours the whole grid.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Shapes;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System.Reflection;

namespace AllaNia.ActivityButtons
{
    public partial class ColourShapeButtonControl
    {
        public event ActivityDetailButtonClickedEvetnHandler ButtonClicked;

        public ActivityDetail ActivityDetail;

        /// <summary>
        /// _x and _y are subtracted from the scaled polygon points so the points sit relative to
        /// this control; the path data is scaled but not shifted.
        /// </summary>
        private readonly double _x;
        private readonly double _y;
        private double _coef;

        /// <summary>
        /// Set once point or path data is loaded; SetBgColor uses it to choose between colouring
        /// the shapes and colouring the grid background.
        /// </summary>
        private bool _hasPoints;

        private Polygon _polygon;
        private System.Windows.Shapes.Path _path;

        public ColourShapeButtonControl(ActivityDetail activityDetail, double x, double y, double coef)
        {
            InitializeComponent();
            ActivityDetail = activityDetail;
            _x = x;
            _y = y;
            _coef = coef;
            PreviewMouseDown += usrEleman_PreviewMouseDown;
            Loaded += _Loaded;
        }

        private void _Loaded(object sender, RoutedEventArgs e)
        {

            if (!string.IsNullOrEmpty(ActivityDetail.ImagePath))
            {
                var rm = new System.Resources.ResourceManager(CommonService.Resources.ActivitiesImagesResource, Assembly.GetExecutingAssembly());
                // The resource is looked up by ImagePath plus ".png"; anything missing or not a
                // byte array gives null, which clears the image source.
                byte[] picByte = rm.GetObject(ActivityDetail.ImagePath + ".png") as byte[];


                if (imgShape != null)
                {
                    imgShape.Source = picByte != null ? ToImage(picByte) : null;
                }
            }


            if (!string.IsNullOrEmpty(ActivityDetail.Points))
            {
                _hasPoints = true;
                LoadPointImages();
            }

            if (!string.IsNullOrEmpty(ActivityDetail.PathData))
            {
                _hasPoints = true;
                LoadPathData();
            }
        }

        private void LoadPointImages()
        {
            _polygon = new Polygon();

            // Points is a comma-separated list of integers read as x,y pairs, so it needs an even
            // count; an odd count makes indexes[i + 1] throw. Example: "10,20,30,40" with _coef 2,
            // _x 5 and _y 5 gives points (15,35) and (55,75).
            List<int> indexes = ActivityDetail.Points.Split(',').Select(int.Parse).ToList();
            for (int i = 0; i < indexes.Count; i = i + 2)
            {
                var p = new Point(indexes[i] * _coef - _x, indexes[i + 1] * _coef - _y);
                _polygon.Points.Add(p);
                _polygon.MouseDown += Polygon_MouseDown;
            }

            // A transparent fill, unlike a null fill, still takes mouse hits, so the shape
            // receives clicks before any colour is set.
            _polygon.Fill = Brushes.Transparent;
            brdElement.Child = _polygon;
            brdElement.BorderBrush = Brushes.Transparent;
        }

        private void LoadPathData()
        {
            _path = new System.Windows.Shapes.Path();
            _path.MouseDown += Polygon_MouseDown;
            _path.Fill = Brushes.Transparent;

            // Clone gives a modifiable copy so its Transform can be set; the scale is applied
            // around the origin with no offset.
            Geometry geometry = Geometry.Parse(ActivityDetail.PathData).Clone();
            geometry.Transform = new ScaleTransform(_coef, _coef);
            _path.Data = geometry;
            grdMain.Children.Add(_path);
        }

        public void SetBgColor(Brush brush)
        {
            if (_hasPoints)
            {
                if (_path != null)
                {
                    _path.Fill = brush;
                }

                if (_polygon != null)
                {
                    _polygon.Fill = brush;
                }
            }
            else
            {
                grdMain.Background = brush;
            }
        }

        private void Polygon_MouseDown(object sender, MouseButtonEventArgs args)
        {
            if (sender is System.Windows.Shapes.Shape shp)
            {
                var selectedColor = new SolidColorBrush(AppSettingsModel.SelectedColor);
                shp.Fill = selectedColor;
            }
        }

        private void usrEleman_PreviewMouseDown(object sender, MouseButtonEventArgs e)
        {
            // Preview events tunnel down from the window, so this fires before the shape's own
            // MouseDown, and it fires for presses anywhere in the control, not only on a shape.
            ButtonClicked?.Invoke(this);
        }

        public BitmapImage ToImage(byte[] array)
        {
            using (var ms = new MemoryStream(array))
            {
                var image = new BitmapImage();
                image.BeginInit();
                // OnLoad decodes the whole image during EndInit, so the bitmap stays valid after
                // the using block disposes the stream.
                image.CacheOption = BitmapCacheOption.OnLoad;
                image.StreamSource = ms;
                image.EndInit();
                return image;
            }
        }
    }
}
