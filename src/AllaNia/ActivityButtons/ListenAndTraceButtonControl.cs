/*
 * Shows a clickable hotspot for one activity item. It is either the default bordered box or, when
 * the item carries point data, a transparent polygon laid over a scaled picture. The polygon is
 * built from the point data once the control has loaded. Hovering darkens the polygon or the box,
 * and a mouse release raises ButtonClicked with this control. SetTracedImage paints the item's
 * resource image into the border, and SetDefault clears it.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Resources;
using System.Windows.Controls;
using System.Windows;
using System.IO;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using System.Windows.Media;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System.Windows.Shapes;

namespace AllaNia.ActivityButtons
{
    /// <summary>
    /// Interaction logic for ListenAndTraceButtonControl.xaml
    /// </summary>
    public partial class ListenAndTraceButtonControl : UserControl
    {     
        public ActivityDetail ActivityDetail;
        public event ActivityDetailButtonClickedEvetnHandler ButtonClicked;

        /// <summary>
        /// Offsets subtracted from each point coordinate after scaling.
        /// </summary>
        private readonly double _x;
        private readonly double _y;
        /// <summary>
        /// Scale factor applied to every raw point coordinate before the offsets are subtracted.
        /// </summary>
        private readonly double _coef;
        /// <summary>
        /// True once a polygon has replaced the default box; it selects which branch the hover
        /// handlers take.
        /// </summary>
        private bool _hasPoints;
        
        public ListenAndTraceButtonControl(ActivityDetail activityDetail, double x, double y, double coef)
        {
            InitializeComponent();

            ActivityDetail = activityDetail;
            // The control's Tag holds the start/end position, while the border's Tag, set below,
            // holds the whole ActivityDetail.
            Tag = activityDetail.StartEndPosition;

            _x = x;
            _y = y;

            _coef = coef;

            MouseEnter += ShowHighlight;
            MouseLeave += HideHighlight;

            brdElement.BorderBrush = AppSettingsModel.ActiveButtonColor;
            brdElement.Background = Brushes.Transparent;

            brdElement.Tag = activityDetail;

            PreviewMouseUp += usrEleman_PreviewMouseUp;

            Loaded += _Loaded;
        }
        
        void _Loaded(object sender, RoutedEventArgs e)
        {
            if (!string.IsNullOrEmpty(ActivityDetail.Points))
            {
                _hasPoints = true;
                LoadPointImages();
            }
        }

        void LoadPointImages()
        {
            Polygon polygon = new Polygon();
            // Points is a comma-separated list of integers read as x,y pairs, so it must hold an
            // even count. For example, "100,200" with coef 0.5, x 10 and y 20 yields the point
            // (40, 80).
            List<int> ys = ActivityDetail.Points.Split(',').Select(int.Parse).ToList();

            for (var index = 0; index < ys.Count; index = index + 2)
            {
                var point = new Point(ys[index] * _coef - _x, ys[index + 1] * _coef - _y);
                polygon.Points.Add(point);
            }
            
            // A Transparent fill, unlike no fill at all, still receives mouse hits inside the
            // polygon.
            polygon.Fill = Brushes.Transparent;
            polygon.Opacity = 0.8;
            brdElement.Child = polygon;
            // The polygon replaces the border's content and the outline is hidden, so only the
            // polygon marks the hotspot.
            brdElement.BorderBrush=Brushes.Transparent;
        }

        void usrEleman_PreviewMouseUp(object sender, MouseButtonEventArgs e)
        {
            if (ButtonClicked != null) ButtonClicked(this);    
        }

        private void ShowHighlight(object sender, MouseEventArgs e)
        {
            if (_hasPoints)
            {
                Polygon polygon = brdElement.Child as Polygon;
                if (polygon == null) return;
                // Hover darkens the polygon at 0.8 opacity; HideHighlight returns it to
                // transparent at full opacity.
                polygon.Fill = new SolidColorBrush(Colors.Black);
                polygon.Opacity = 0.8;
            }
            else
            {
                // Without a polygon, the whole border fades instead.
                brdElement.Opacity = 0.8;
            }
        }

        private void HideHighlight(object sender, MouseEventArgs e)
        {
            if (_hasPoints)
            {
                Polygon polygon = brdElement.Child as Polygon;
                if (polygon == null) return;
                polygon.Fill = new SolidColorBrush(Colors.Transparent);
                polygon.Opacity = 1;
            }
            else
            {
                brdElement.Opacity = 1;
            }
        }

        void BrdElement_OnMouseDown(object sender, MouseButtonEventArgs e)
        {
            SetTracedImage();
        }

        public void SetDefault()
        {
            if (this.brdElement != null)
            {
                this.brdElement.Background = Brushes.Transparent;
            }
        }

        public void SetTracedImage()
        {
            if (this.brdElement != null)
            {
                this.brdElement.Background = this.GetTracedImage();
            }
        }
        
        public ImageBrush GetTracedImage()
        {
            var frame = new ResourceManager(CommonService.Resources.ActivitiesImagesResource, Assembly.GetExecutingAssembly()).GetObject(ActivityDetail.ImagePath + ".png") as byte[];
            // A missing image yields null, which SetTracedImage then assigns, clearing the
            // background.
            if (frame == null) return null;
            
            var bmp = this.ToImage(frame);

            var imageBrush = new ImageBrush() { ImageSource = bmp };

            return imageBrush;
        }
        
        public BitmapImage ToImage(byte[] array)
        {
            using (var ms = new System.IO.MemoryStream(array))
            {
                var image = new BitmapImage();
                image.BeginInit();
                // OnLoad decodes during EndInit, so the bitmap survives disposal of the stream.
                image.CacheOption = BitmapCacheOption.OnLoad;
                image.StreamSource = ms;
                image.EndInit();

                return image;
            }
        }
    }
}
