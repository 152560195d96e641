/*
 * Shows one page thumbnail together with its page number. The constructor stores the number and
 * the image bytes, and the Loaded handler fills in the number text and decodes the bytes into the
 * image. Hovering switches the number badge between a blue and a grey background. Unloading clears
 * the image source.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class ContentsPageThumb
    {
        /// <summary>
        /// This is the page number shown in the badge, and it is public so that callers can tell
        /// which page this thumbnail stands for.
        /// </summary>
        public int PageNumber;

        private readonly byte[] _imgBytes;
        public ContentsPageThumb(int pageNo, byte[] thumbBytes)
        {
            InitializeComponent();
            PageNumber = pageNo;
            _imgBytes = thumbBytes;

            Loaded += usrSayfaThumb_Loaded;
            Unloaded += usrSayfaThumb_Unloaded;
            MouseEnter += usrSayfaThumb_MouseEnter;
            MouseLeave += usrSayfaThumb_MouseLeave;
        }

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
            if (imgThumb.Source == null) return;
            imgThumb.Source = null;
        }

        private void usrSayfaThumb_Loaded(object sender, RoutedEventArgs e)
        {
            SayfaNoYukle();
            ThumbYukle();
        }

        private void SayfaNoYukle()
        {
            // Numbers with three or more digits get a smaller font size of 22, for example page
            // 100 or 250. Numbers below 100 keep the size set in XAML.
            if(PageNumber >= 100)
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
                // The stored bytes pass through CommonService.Encrypt before they are decoded.
                // BitmapCacheOption.OnLoad reads all the pixel data right away, which is why the
                // stream can be disposed when the using block ends.
                using (var mem = new MemoryStream(CommonService.Encrypt(_imgBytes)))
                {
                    imgThumb.Source = BitmapFrame.Create(mem, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                }
            }
            catch (Exception)
            {
                // If the transform or the decode fails, the thumbnail is left blank instead of
                // throwing out of the Loaded handler.
                imgThumb.Source = null;
            }
        }
    }
}
