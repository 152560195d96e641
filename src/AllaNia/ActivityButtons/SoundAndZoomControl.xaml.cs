/*
 * Shows one activity element as a clickable area whose background is a PNG read as bytes from a
 * resource set, optionally overlaid with a polygon built from the detail's point list. The
 * constructor loads the image and wires the mouse handlers. The polygon is built once the control
 * has loaded and only if the detail has points, which sets the flag the hover handlers check to
 * choose between tinting the polygon and dimming the border. A mouse-up anywhere in the control
 * raises ButtonClicked with the control itself.
 */
using System;
using System.IO;
using System.Linq;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Shapes;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using Point = System.Windows.Point;

namespace AllaNia.ActivityButtons
{
    /// <summary>
    /// Interaction logic for SoundAndZoomControl.xaml
    /// </summary>
    public partial class SoundAndZoomControl : UserControl
    {
        public ActivityDetail ActivityDetail;
        public event ActivityDetailButtonClickedEvetnHandler ButtonClicked;
        /// <summary>
        /// Subtracted, together with _y, from every scaled point, so polygon coordinates are
        /// relative to this control.
        /// </summary>
        readonly double _x;
        readonly double _y;
        double _coef;
        /// <summary>
        /// Set only in _Loaded; until then hovering changes the border's opacity instead of tinting
        /// a polygon.
        /// </summary>
        private bool _hasPoints;
        public bool IsZoomed;
        public SoundAndZoomControl(ActivityDetail activityDetail, double x, double y, double coef)
        {
            InitializeComponent();
            ActivityDetail = activityDetail;
            Tag = activityDetail.StartEndPosition;
            _x = x;
            _y = y;
            _coef = coef;

            MouseEnter += ShowHighlight;
            MouseLeave += HideHighlight;
            if (brdElement != null)
                brdElement.Background = GetImage();
            PreviewMouseUp += usrEleman_PreviewMouseUp;
            Loaded += _Loaded;
        }

        private void _Loaded(object sender, RoutedEventArgs e)
        {
            if (!string.IsNullOrEmpty(ActivityDetail.Points))
            {
                _hasPoints = true;
                LoadPointImages();
            }
        }
        private void LoadPointImages()
        {
            var polygon = new Polygon();
            // Points is read as comma-separated integers taken as x,y pairs, each scaled by _coef
            // and shifted by the offsets; for example "10,20" with coef 2, x 5 and y 8 gives (15,
            // 32).
            var points = ActivityDetail.Points.Split(',').Select(int.Parse).ToList();
            for (var i = 0; i < points.Count; i += 2)
            {
                var point = new Point(points[i] * _coef - _x, points[i + 1] * _coef - _y);
                polygon.Points.Add(point);
            }
            polygon.Fill = Brushes.Transparent;
            polygon.Opacity = 0.8;
            brdElement.Child = polygon;
            brdElement.BorderBrush = Brushes.Transparent;
        }

        void usrEleman_PreviewMouseUp(object sender, MouseButtonEventArgs e)
        {
            ButtonClicked?.Invoke(this);
        }

        private void ShowHighlight(object sender, MouseEventArgs e)
        {
            if (_hasPoints)
            {
                // Leaves everything unchanged if the border's child is not a polygon.
                if (!(brdElement.Child is Polygon polygon)) return;
                polygon.Fill = new SolidColorBrush(Colors.Black);
                polygon.Opacity = 0.2;
            }
            else
            {
                brdElement.Opacity = 0.8;
            }
        }
        private void HideHighlight(object sender, MouseEventArgs e)
        {
            if (_hasPoints)
            {
                if (!(brdElement.Child is Polygon polygon)) return;
                polygon.Fill = new SolidColorBrush(Colors.Transparent);
                polygon.Opacity = 1.0;
            }
            else
            {
                brdElement.Opacity = 1;
            }

        }
        public ImageBrush GetImage()
        {
            var image = string.Format(ActivityDetail.BaseImagePath, ActivityDetail.ImagePath + ".png");

            // Looks up the entry named after the image path plus .png; anything that is not a byte
            // array returns null, which leaves the border without a background.
            var rm = new ResourceManager(CommonService.Resources.ActivitiesImagesResource, System.Reflection.Assembly.GetExecutingAssembly());
            var resource = rm.GetObject(ActivityDetail.ImagePath + ".png");
            if (!(resource is byte[] imgbytes))
            {
                return null;
            }
            return new ImageBrush { ImageSource = ToImage(imgbytes) };
        }
        public BitmapImage ToImage(byte[] array)
        {
            using (var ms = new MemoryStream(array))
            {
                var image = new BitmapImage();
                image.BeginInit();
                // OnLoad decodes the whole image during EndInit, so the stream can be disposed
                // when the using block ends.
                image.CacheOption = BitmapCacheOption.OnLoad;
                image.StreamSource = ms;
                image.EndInit();
                return image;
            }
        }
    }
}
