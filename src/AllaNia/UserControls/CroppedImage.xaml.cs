/*
 * Shows an image file on a shared InkCanvas and lets the user drag and zoom it while this control
 * is open. On Loaded the file is decoded at its pixel size, centred on the board and added to the
 * canvas. After that, the zoom slider rescales and recentres it. Dragging goes through the static
 * Move state: a left press on the image records the starting positions, a canvas MouseMove shifts
 * the image by the mouse delta, and a canvas MouseUp clears the state. Closing unhooks the canvas
 * handlers and raises CroppedImageClosed.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class CroppedImage
    {
        /// <summary>
        /// The one Image this control puts on the canvas; it is created here and added to
        /// _inkCanvas in the Loaded handler, not to this control's own tree.
        /// </summary>
        private readonly Image _image = new Image();
        /// <summary>
        /// Stays false until the image is placed. Loaded sets the slider's range and value before
        /// this flag becomes true, so the ValueChanged guard stops the zero natural size from being
        /// applied to the image.
        /// </summary>
        private bool _imageUploaded;
        private readonly string _imgPath;
        /// <summary>
        /// Natural pixel size of the decoded bitmap; every zoom factor multiplies these.
        /// </summary>
        private double _imageWidth;
        private double _imageHeight;
        private readonly InkCanvas _inkCanvas;
        public event CloseObjectEventDelegate CroppedImageClosed;

        public CroppedImage(string imageUri, InkCanvas inkCanvas)
        {
            try
            {
                InitializeComponent();
                _inkCanvas = inkCanvas;
                // The handlers go on the canvas, not the image, so a drag keeps following the
                // pointer after it leaves the image; btnClose_Click removes them.
                _inkCanvas.MouseMove += inkCanvas__MouseMove;
                _inkCanvas.MouseUp += inkCanvas__MouseUp;
                _imgPath = imageUri;
                Loaded += usrPoster_Loaded;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E364");
            }
        }

        /// <summary>
        /// Move is shared static state, so this ends any drag in progress, whichever control
        /// started it.
        /// </summary>
        private static void inkCanvas__MouseUp(object sender, MouseButtonEventArgs e)
        {
            Move.IsMoving = false;
            Move.ImageControl = null;
        }

        /// <summary>
        /// The image moves by the mouse's offset from where the press happened. Example: the image
        /// started at left 100, the press was at x 300 and the mouse is now at x 340, giving a left
        /// of 140.
        /// </summary>
        private void inkCanvas__MouseMove(object sender, MouseEventArgs e)
        {
            if (!Move.IsMoving) return;
            // In any tool mode other than Default, the image stays where it is.
            if (AppSettingsModel.CurrentToolMode != ToolMode.Default) return;
            var now = e.GetPosition(_inkCanvas);
            InkCanvas.SetLeft(Move.ImageControl,
                Move.ImageFirstPosition.X + now.X - Move.MouseFirstPosition.X);
            InkCanvas.SetTop(Move.ImageControl,
                Move.ImageFirstPosition.Y + now.Y - Move.MouseFirstPosition.Y);
        }

        private void usrPoster_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                CommonService.ActivityIsShowing = true;
                AppSettingsModel.SetBg(brdtestTool);
                // With no path the control stays open without an image, and _imageUploaded stays
                // false, so the slider has no effect.
                if (string.IsNullOrEmpty(_imgPath)) return;
                var buffer = File.ReadAllBytes(_imgPath);
                if (buffer.Length == 0)
                    throw new Exception("Kırpma işlemi başarısız!\n" + _imgPath);
                using (var ms = new MemoryStream(buffer))
                {
                    // OnLoad decodes every pixel now, so the bitmap stays valid after the stream
                    // is disposed at the end of the block.
                    var source  = BitmapFrame.Create(ms, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    _imageWidth = source.PixelWidth;
                    _imageHeight = source.PixelHeight;
                    const double coef = 1;
                    _image.Width = _imageWidth * coef;
                    _image.Height = _imageHeight * coef;
                    _image.Source = source;
                    _image.Tag = true;
                    // The zoom range runs from 0.5 to 4 times natural size, starting at 1.
                    sliderZoom.Minimum = coef / 2;
                    sliderZoom.Maximum = 4 * coef;
                    sliderZoom.Value = coef;

                    // Centres the image on the board. Example: a board 1920 wide and an image 800
                    // wide give left 560; an image wider than the board gives a negative left.
                    var left = (MainWindow.BoardWidth - _image.Width) / 2;
                    var top = (MainWindow.BoardHeight - _image.Height) / 2;
                    InkCanvas.SetLeft(_image, left);
                    InkCanvas.SetTop(_image, top);
                    _imageUploaded = true;
                    _inkCanvas.Children?.Add(_image);
                    ms.Close();
                    ms.Dispose();
                }
                // Attached only after a successful load, so a failed load leaves nothing to drag.
                _image.MouseLeftButtonDown += imgQuestion_MouseDown;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "A298");
            }
        }

        /// <summary>
        /// Zooming always recentres the image, so any earlier drag offset is lost. Example: coef 2
        /// on an 800-wide image gives 1600, and on a 1920 board that puts left at 160.
        /// </summary>
        private void PlaceCroppedImage(double coef)
        {
            _image.Width = _imageWidth * coef;
            _image.Height = _imageHeight * coef;
            var left = (MainWindow.BoardWidth - _image.Width) / 2;
            var top = (MainWindow.BoardHeight - _image.Height) / 2;
            InkCanvas.SetLeft(_image, left);
            InkCanvas.SetTop(_image, top);
        }

        private void imgQuestion_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // The second press of a double click does not start a drag.
            if (e.ClickCount == 2) return;
            Move.IsMoving = true;
            Move.MouseFirstPosition = e.GetPosition(_inkCanvas);
            Move.ImageFirstPosition.X = InkCanvas.GetLeft((Image)sender);
            Move.ImageFirstPosition.Y = InkCanvas.GetTop((Image)sender);
            Move.ImageControl = (Image)sender;
        }

        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            _inkCanvas.MouseMove -= inkCanvas__MouseMove;
            _inkCanvas.MouseUp -= inkCanvas__MouseUp;
            CroppedImageClosed?.Invoke(this);
        }

        private void sliderZoom_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            if (!_imageUploaded) return;
            PlaceCroppedImage(sliderZoom.Value);
        }

        private void BtnZoomOut_OnClick(object sender, RoutedEventArgs e)
        {
            // Each click steps by 0.15. The Slider clamps Value to its Minimum and Maximum, so
            // repeated clicks stop at 0.5 or 4.
            sliderZoom.Value -= 0.15;
        }

        private void BtnZoomIn_OnClick(object sender, RoutedEventArgs e)
        {
            sliderZoom.Value += 0.15;
        }
    }
}
