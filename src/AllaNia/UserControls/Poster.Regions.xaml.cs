/*
 * Shows a poster image read by name from an embedded resource set, scaled down to fit and centered
 * on a canvas, with a zoom slider and mouse dragging. The two-argument constructor can pass the
 * bytes through CommonService.Encrypt. The one-argument constructor sets a cropped-section mode
 * that shows the image at pixel size on a white background. Loading fixes the pixel size and the
 * slider range, and after that the slider and drag handlers reposition img. Drag state lives in
 * MoveClass's static members.
 */
using System;
using System.IO;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class Poster
    {
        public event CloseObjectEventDelegate PosterClosedEventHandler;

        #region Definitions
        /// <summary>
        /// Set only by the one-argument constructor. It forces scale 1 and a white background.
        /// </summary>
        private readonly bool _croppedSectionMode;
        /// <summary>
        /// Stays false until Loaded finishes, so slider changes before then, including the range
        /// set during loading, do not resize the image with a zero pixel size.
        /// </summary>
        private bool _imageUploaded = false;
        private readonly string _resourceName;
        private readonly bool _passwordProtected;
        private int _imageGenislik;
        private int _imageYukseklik;
        #endregion

        #region Constructors
        public Poster(string resourceName, bool sifreli)
        {
            try
            {
                InitializeComponent();
                _resourceName = resourceName;
                _passwordProtected = sifreli;
                Loaded += usrPoster_Loaded;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E178");
                // Unlike the other constructor, this one rethrows after showing the message, so
                // the caller also sees the failure.
                throw;
            }
        }

        public Poster(string resourceName)
        {
            try
            {
                InitializeComponent();
                _resourceName = resourceName;
                _croppedSectionMode = true;
                Loaded += usrPoster_Loaded;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E364");
            }
        }
        #endregion

        #region Events

        private void usrPoster_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                CommonService.ActivityIsShowing = true;
                AppSettingsModel.SetBg(canvasBackground);
                // With an empty name only the background is set. _imageUploaded stays false, so
                // the slider has no effect.
                if (_resourceName == "") return;
                var resData = new ResourceManager(CommonService.Resources.PosterImages, Assembly.GetExecutingAssembly());
                // A missing or non-byte[] resource yields null here. The MemoryStream constructor
                // then throws, and the error is reported as A298.
                var poster = resData.GetObject(_resourceName) as byte[];
                if (_passwordProtected)
                    poster = CommonService.Encrypt(poster);
                using (var imageStream = new MemoryStream(poster))
                {
                    var frame = BitmapFrame.Create(imageStream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    img.Source = frame;
                    _imageGenislik = frame.PixelWidth;
                    _imageYukseklik = frame.PixelHeight;
                }
                // The fit scale is the smaller of the width and height ratios, capped at 1 so the
                // image is never enlarged. For example, an 800x600 grid and a 1600x900 image give
                // min(0.5, 0.667) = 0.5, which produces an 800x450 image at left 0, top 75.
                var katsayi = Math.Min(grdOuter.ActualWidth / _imageGenislik, grdOuter.ActualHeight / _imageYukseklik);
                if (katsayi > 1)
                    katsayi = 1;
                if (_croppedSectionMode)
                    katsayi = 1;
                img.Width = _imageGenislik * katsayi;
                img.Height = _imageYukseklik * katsayi;
                Canvas.SetLeft(img, (grdOuter.ActualWidth - img.Width) / 2);
                Canvas.SetTop(img, (grdOuter.ActualHeight - img.Height) / 2);
                // The slider ranges from half to four times the starting scale; a start of 0.5
                // gives 0.25 to 2.
                sliderZoom.Minimum = katsayi / 2;
                sliderZoom.Maximum = 4 * katsayi;
                sliderZoom.Value = katsayi;
                if (_croppedSectionMode)
                    grdOuter.Background = new SolidColorBrush(Colors.White);
                _imageUploaded = true;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A298");
            }
        }

        #endregion

        #region Methods
        /// <summary>
        /// Resizes img to the given scale and recenters it. Any offset from dragging is discarded
        /// on each zoom change.
        /// </summary>
        private void ResimKonumlandir(double katsayi)
        {
            img.Width = _imageGenislik * katsayi;
            img.Height = _imageYukseklik * katsayi;
            Canvas.SetLeft(img, (grdOuter.ActualWidth - img.Width) / 2);
            Canvas.SetTop(img, (grdOuter.ActualHeight - img.Height) / 2);
        }    

        #endregion

        private void btnKapat_Click(object sender, RoutedEventArgs e)
        {
            PosterClosedEventHandler?.Invoke(this);
        }

        private void sliderZoom_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            if (!_imageUploaded) return;
            ResimKonumlandir(sliderZoom.Value);
        }

        private void img_MouseDown(object sender, MouseButtonEventArgs e)
        {
            e.Handled = true;
            // MoveClass's members are static, so this drag state is shared with any other code
            // that uses them. A second press during a drag is ignored.
            if (MoveClass.moving) return;
            MoveClass.moving = true;
            MoveClass.MouseFirstPositon = new Point(e.GetPosition(this).X, e.GetPosition(this).Y);
            MoveClass.ImageFirstPosition = new Point(Canvas.GetLeft(img), Canvas.GetTop(img));
        }

        private void img_MouseUp(object sender, MouseButtonEventArgs e)
        {
            if (!MoveClass.moving) return;
            MoveClass.moving = false;
        }

        private void grdOuter_MouseMove(object sender, MouseEventArgs e)
        {
            e.Handled = true;
            if (!MoveClass.moving) return;
            var FareSonPosition = e.GetPosition(grdOuter);
            // The new position is the start position plus the pointer's movement on each axis. An
            // image at (100,50) with the pointer moving from (10,10) to (30,5) ends at (120,45).
            var x = MoveClass.ImageFirstPosition.Y + FareSonPosition.Y -
                    MoveClass.MouseFirstPositon.Y;
            
            Canvas.SetLeft(img,
                MoveClass.ImageFirstPosition.X + FareSonPosition.X - MoveClass.MouseFirstPositon.X);
            Canvas.SetTop(img, x);
        }
    }
}
