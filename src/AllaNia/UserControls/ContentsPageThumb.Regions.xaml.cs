/*
 * Shows a page-number badge and a thumbnail image for one page. The constructor only stores the
 * number and the image bytes and hooks the handlers. Each Loaded fills in the number text and
 * rebuilds the image, and each Unloaded clears the image again. Hovering turns the badge blue, and
 * leaving turns it back to grey.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class ContentsPageThumb
    {
        public int PageNumber;
        /// <summary>
        /// Raw thumbnail bytes exactly as passed in. They may be null and are not decoded until the
        /// control loads.
        /// </summary>
        private readonly byte[] _imgBytes;

        public ContentsPageThumb(int pageNo, byte[] thumbBytes)
        {
            InitializeComponent();
            PageNumber = pageNo;
            _imgBytes = thumbBytes;
            // Because loading runs on every Loaded, the bitmap is rebuilt each time the control
            // enters the visual tree and released each time it leaves.
            Loaded += usrSayfaThumb_Loaded;
            Unloaded += usrSayfaThumb_Unloaded;
            MouseEnter += usrSayfaThumb_MouseEnter;
            MouseLeave += usrSayfaThumb_MouseLeave;
        }

        #region Events

        private void usrSayfaThumb_MouseLeave(object sender, MouseEventArgs e)
        {
            brdSayfaNo.Background = new SolidColorBrush(Color.FromRgb(150, 150, 150));
        }

        private void usrSayfaThumb_MouseEnter(object sender, MouseEventArgs e)
        {
            brdSayfaNo.Background = new SolidColorBrush(Color.FromRgb(81, 169, 240));
        }

        private void usrSayfaThumb_Unloaded(object sender, RoutedEventArgs e)
        {
            if (imgThumb.Source == null)
                return;
            // Dropping the Source releases the bitmap while the control is unloaded. The next
            // Loaded recreates it from _imgBytes.
            imgThumb.Source = null;
        }

        private void usrSayfaThumb_Loaded(object sender, RoutedEventArgs e)
        {
            SayfaNoYukle();
            ThumbYukle();
        }

        #endregion

        #region Methods
        private void SayfaNoYukle()
        {
            // Three-digit numbers such as 100 get font size 22. Lower numbers keep the size set in
            // XAML.
            if (PageNumber >= 100)
            {
                txtSayfaNo.FontSize = 22;
            }
            txtSayfaNo.Text = PageNumber.ToString();
        }

        private void ThumbYukle()
        {
            try
            {
                if (_imgBytes == null) return;
                // The stored bytes go through CommonService.Encrypt first, and the array it
                // returns, not _imgBytes, is what gets decoded.
                using (var imageStream = new MemoryStream(CommonService.Encrypt(_imgBytes)))
                {
                    // OnLoad reads all the pixels during Create, so the stream can be disposed
                    // right after this block.
                    imgThumb.Source = BitmapFrame.Create(imageStream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                }
            }
            catch (Exception)
            {
                // If decoding fails, the thumbnail is left empty and no exception escapes the
                // Loaded handler.
                imgThumb.Source = null;
            }
        }
        #endregion
    }
}
