/*
 * Shows a picture on a book page behind a toggle: one icon reveals it and another hides it again.
 * The constructor stores the page element and scale. On Loaded, the icons and the control are
 * sized from the zoom ratio, and the picture is read from the GestureImages folder using the
 * element's Content as the file name. The IsHidden setter keeps the picture and both icons in step
 * each time it is set.
 */
using System.Windows;
using System.Windows.Media.Imaging;
using System;
using System.IO;
using System.Windows.Input;
using System.Windows.Controls;
using System.Windows.Threading;
using AllaNia.Core.Models;
using AllaNia.Core.Services;


namespace AllaNia.UserControls
{
    /// <summary>
    /// Sizde ipucu gibi öğeleri açıp kapatmak içindir.
    /// </summary>
    public partial class ShowHide 
    {
        private readonly  ActivitySource _elementTag;
        private readonly double _iconWidth, _iconHeight;
        /// <summary>
        /// Every size from the element and icons is multiplied by this page zoom.
        /// </summary>
        private readonly double _sayfaZoomRatio = 1;
        /// <summary>Yüklemede bütün elemanları gizler</summary>
        private bool _isHidden = true;

        /// <summary>
        /// True shows only the show icon; false shows the picture and the hide icon.
        /// </summary>
        private bool IsHidden
        {
            get { return _isHidden; }
            set
            {                    
                _isHidden = value;
                if (_isHidden)
                {
                        imgNesne.Visibility = Visibility.Collapsed;
                        viewIconGizle.Visibility = Visibility.Collapsed;
                        viewIconGoster.Visibility = Visibility.Visible;
                }
                else
                {
                    imgNesne.Visibility = Visibility.Visible;
                    viewIconGizle.Visibility = Visibility.Visible;
                    viewIconGoster.Visibility = Visibility.Collapsed;
                }
            }
        }    
   
        public ShowHide(ActivitySource elemanTag, double sayfaZoomRatio, double iconGenislik, double iconYukseklik)
        {
            try
            {
                InitializeComponent();
                _elementTag = elemanTag;
                _iconWidth = iconGenislik;
                _iconHeight = iconYukseklik;
                _sayfaZoomRatio  = sayfaZoomRatio;
                this.Loaded += new RoutedEventHandler(usrShowHide2_Loaded);                
            }
            catch (Exception ex)
            {
                AllaNia.Core.Services.CommonService.ShowMessage(ex.Message, "", "A296");
            }
        }
        private void usrShowHide2_Loaded(object sender, RoutedEventArgs e)
        {
            // An icon of 24 by 24 at zoom 1.5 comes out 36 by 36; the hide icon copies the show
            // icon's size.
            viewIconGoster.Height = _iconHeight * _sayfaZoomRatio;
            viewIconGoster.Width = _iconWidth * _sayfaZoomRatio;
            viewIconGizle.Width = viewIconGoster.Width;
            viewIconGizle.Height = viewIconGoster.Height;

            string resPath = AllaNia.Core.Services.CommonService.Paths.BaseBookDirectory + @"Book\Images\GestureImages\" + _elementTag.Content + ".jpg";
            // Without the picture file, the control keeps its own size and the picture gets no
            // click handler.
            if (!File.Exists(resPath)) 
                return;

            // OnLoad decodes the whole picture before the stream is disposed, so the file is not
            // held open.
            using (MemoryStream stream = new MemoryStream(File.ReadAllBytes((resPath))))
                imgNesne.Source = BitmapFrame.Create(stream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
            imgNesne.MouseDown += new MouseButtonEventHandler(imgNesne_MouseDown);

            Width = _elementTag.Width * _sayfaZoomRatio;
            Height = _elementTag.Height * _sayfaZoomRatio;

            // An empty action at Background priority returns only after the dispatcher has run its
            // queued higher-priority work, such as layout for the new size.
            Application.Current.Dispatcher.Invoke(DispatcherPriority.Background, new Action(() => { })); 
        }

        /// <summary>
        /// Clicking the picture only collapses it; _isHidden stays false, so the next toggle sets
        /// hidden and brings the icons back in step.
        /// </summary>
        void imgNesne_MouseDown(object sender, MouseButtonEventArgs e)
        {
            ((Image)sender).Visibility = Visibility.Collapsed;
        }
        /// <summary>
        /// Both handlers flip the same state.
        /// </summary>
        private void ViewMouseDown(object sender, MouseButtonEventArgs e) {IsHidden = !IsHidden;}
        private void ImgMouseDown(object sender, MouseButtonEventArgs e) { IsHidden = !IsHidden;}
    }
}
