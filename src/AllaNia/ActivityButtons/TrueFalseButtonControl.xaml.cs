/*
 * Shows a true/false answer area: a border with a transparent background and the active button
 * colour, optionally overlaid with a polygon built from the detail's point list, plus an image
 * slot that callers set to a correct mark, a wrong mark or nothing. Point parsing, hover tinting
 * and raising ButtonClicked on mouse-up follow the same steps as SoundAndZoomControl, except that
 * hovering without points dims the border to 0.2. The detail is also stored in the border's Tag,
 * so the mouse-down handler can read IsCorrect from whichever border sent the event.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Shapes;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using Brushes = System.Windows.Media.Brushes;
using Point = System.Windows.Point;

namespace AllaNia.ActivityButtons
{
    /// <summary>
    /// Interaction logic for TrueFalseButtonControl
    /// </summary>
    public partial class TrueFalseButtonControl : UserControl
    {
        public ActivityDetail ActivityDetail;
        public event ActivityDetailButtonClickedEvetnHandler ButtonClicked;
        readonly double _x;
        readonly double _y;
        readonly double _coef;
        private bool _hasPoints;
        public TrueFalseButtonControl(ActivityDetail activityDetail, double x, double y, double coef)
        {
            InitializeComponent();
            ActivityDetail = activityDetail;
            
            Tag = activityDetail.StartEndPosition;
            _x = x;
            _y = y;
            _coef = coef;

            MouseEnter += ShowHighlight;
            MouseLeave += HideHighlight;
            // The coloured outline shows only while there is no polygon, because LoadPointImages
            // makes it transparent.
            brdElement.BorderBrush = AppSettingsModel.ActiveButtonColor;
            brdElement.Background = Brushes.Transparent;
            // Read back by BrdElement_OnMouseDown, which casts the sender's Tag to ActivityDetail.
            brdElement.Tag = activityDetail;
            PreviewMouseUp += usrEleman_PreviewMouseUp;
            Loaded += _Loaded;
        }

        private void _Loaded(object sender, RoutedEventArgs e)
        {
            if (! string.IsNullOrEmpty(ActivityDetail.Points))
            {
                _hasPoints = true;
                LoadPointImages();
            }
        }
        private void LoadPointImages()
        {
            var polygon = new Polygon();
            // Comma-separated integers taken as x,y pairs, each scaled by _coef and then shifted
            // by _x and _y; for example "3,4" with coef 1.5, x 2 and y 1 gives (2.5, 5).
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
                if (!(brdElement.Child is Polygon polygon)) return;
                polygon.Fill = new SolidColorBrush(Colors.Black);
                polygon.Opacity = 0.2;
            }
            else
            {
                // Without a polygon the whole border fades to 0.2, a stronger dim than the 0.8
                // used by SoundAndZoomControl.
                brdElement.Opacity = 0.2;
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
        /// <summary>
        /// SetDefault, SetCorrect and SetWrong change only correctOrRightImage; the border
        /// background is changed separately by BrdElement_OnMouseDown.
        /// </summary>
        public void SetDefault()
        {
            correctOrRightImage.Source = null;
        }
        public void SetCorrect()
        {
            correctOrRightImage.Source = new BitmapImage(new Uri("pack://application:,,,/AllaNia;component/Images/correct.png"));
        }

        public void SetWrong()
        {
            correctOrRightImage.Source =new BitmapImage(new Uri("pack://application:,,,/AllaNia;component/Images/wrong.png"));
        }

        private void BrdElement_OnMouseDown(object sender, MouseButtonEventArgs e)
        {
            // Paints the border with the correct or wrong mark according to the detail in the
            // sender's Tag; the mark stays until something else replaces the background.
            if(((ActivityDetail)((Border)sender).Tag).IsCorrect)
            {
                if (brdElement != null) brdElement.Background = GetCorrectImage();
            }
            else
            {
                if (brdElement != null) brdElement.Background = GetWrongImage();
            }
        }

        /// <summary>
        /// Builds a new brush and bitmap from the application's packed Images folder on each call.
        /// </summary>
        public static ImageBrush GetCorrectImage()
        {
            return new ImageBrush
            {
                ImageSource = new BitmapImage(new Uri("pack://application:,,,/AllaNia;component/Images/correct.png"))
            };
        }
        public static ImageBrush GetWrongImage()
        {
            return new ImageBrush
            {
                ImageSource = new BitmapImage(new Uri("pack://application:,,,/AllaNia;component/Images/wrong.png"))
            };
        }
    }
}
