/*
 * Loads a named byte array from the PosterImages resource set, fits it to the outer grid, and lets
 * the user zoom with a slider and drag with the mouse. The two-argument constructor can pass the
 * bytes through CommonService.Encrypt first. The one-argument constructor turns on cropped-section
 * mode, which shows the image at scale 1 on a white background. Sizing waits for Loaded because it
 * needs the grid's actual size. Drag state lives in the shared MoveClass fields: set on mouse
 * down, read on move, and cleared on mouse up.
 */
using System;
using System.IO;
using System.Reflection;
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
        private readonly bool _croppedSectionMode;
        /// <summary>
        /// This stays false until loading finishes. That stops slider changes raised while Loaded
        /// sets the slider's range and value from repositioning the image before its size is known.
        /// </summary>
        private bool _imageUploaded;
        private readonly string _resourceName;
        private readonly bool _passwordProtected;
        private int _imageGenislik, _imageYukseklik;

        public Poster(string resourceName, bool sifreli)
        {
            try
            {
                InitializeComponent();
                _resourceName = resourceName;
                _passwordProtected = sifreli;
                Loaded += usrPoster_Loaded;
            }
            catch (Exception hata)
            {
                CommonService.ShowMessage(hata.Message, "", "E178");
                // This constructor rethrows after showing the message, while the one-argument
                // constructor does not.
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
            catch (Exception hata)
            {
                CommonService.ShowMessage(hata.Message, "", "E364");
            }
        }

        private void usrPoster_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                CommonService.ActivityIsShowing = true;
                AppSettingsModel.SetBg(canvasBackground);

                // An empty name leaves the poster blank. _imageUploaded then stays false, so the
                // zoom slider does nothing.
                if (_resourceName == "")
                    return;

                //Resim kaynaktan alınıyor
                var resourceManager = new System.Resources.ResourceManager(CommonService.Resources.PosterImages, Assembly.GetExecutingAssembly());
                var resourceObj = resourceManager.GetObject(_resourceName);
                byte[] buffer = resourceObj as byte[];

                if (_passwordProtected)
                {
                    buffer = CommonService.Encrypt(buffer);
                }

                using (var mem = new MemoryStream(buffer))
                {
                    BitmapFrame bmp = BitmapFrame.Create(mem, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    img.Source = bmp;
                    _imageGenislik = bmp.PixelWidth;
                    _imageYukseklik = bmp.PixelHeight;
                }

                // The fit scale is the smaller of the width and height ratios, capped at 1 so
                // small images are not enlarged. For example, a 1600x900 image in an 800x600 grid
                // gives min(0.5, 0.667) = 0.5, so the image is 800x450 at left 0 and top 75.
                var resimKatsayisi = Math.Min((grdOuter.ActualWidth / _imageGenislik), (grdOuter.ActualHeight / _imageYukseklik));
                if (resimKatsayisi > 1)
                    resimKatsayisi = 1;
                if (_croppedSectionMode)
                    resimKatsayisi = 1;
                img.Width = _imageGenislik * resimKatsayisi;
                img.Height = _imageYukseklik * resimKatsayisi;
                Canvas.SetLeft(img, (grdOuter.ActualWidth - img.Width) / 2);
                Canvas.SetTop(img, (grdOuter.ActualHeight - img.Height) / 2);

                // The slider runs from half to four times the starting scale. A start of 0.5 gives
                // a range of 0.25 to 2.
                sliderZoom.Minimum = resimKatsayisi / 2;
                sliderZoom.Maximum = 4 * resimKatsayisi;
                sliderZoom.Value = resimKatsayisi;


                if (_croppedSectionMode)
                    grdOuter.Background = new SolidColorBrush(Colors.White);

                _imageUploaded = true;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A298");
            }
        }

        /// <summary>
        /// This rescales the image around the grid centre, which throws away any offset from
        /// dragging.
        /// </summary>
        private void ResimKonumlandir(double katsayi)
        {
            img.Width = _imageGenislik * katsayi;
            img.Height = _imageYukseklik * katsayi;
            Canvas.SetLeft(img, (grdOuter.ActualWidth - img.Width) / 2);
            Canvas.SetTop(img, (grdOuter.ActualHeight - img.Height) / 2);
        }

        private void btnKapat_Click(object sender, RoutedEventArgs e)
        {
            PosterClosedEventHandler?.Invoke(this);
        }

        private void sliderZoom_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            if (!_imageUploaded)
                return;
            ResimKonumlandir(sliderZoom.Value);
        }

        private void img_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // The press is marked handled so it does not bubble further up.
            e.Handled = true;

            if (MoveClass.moving) return;
            MoveClass.moving = true;
            // Both start points are stored so that each move places the image by the total mouse
            // displacement rather than by small steps.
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
            var mPos = e.GetPosition(grdOuter);
            // The new position is the image's start plus the mouse displacement. For example, an
            // image at (100,50) with the mouse moving from (300,200) to (320,190) ends up at
            // (120,40).
            var imageNewTop = MoveClass.ImageFirstPosition.Y + mPos.Y - MoveClass.MouseFirstPositon.Y;
            Canvas.SetLeft(img, MoveClass.ImageFirstPosition.X + mPos.X - MoveClass.MouseFirstPositon.X);
            Canvas.SetTop(img, imageNewTop);
        }
    }
}
