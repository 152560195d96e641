/*
 * Shows one slide made of a picture, a text shown in two text blocks, and a media file at a set
 * volume. Loaded reads the media and the picture from their paths; Unloaded clears both sources. A
 * missing file leaves that part empty with no message, while load errors are shown with codes E221
 * and E222.
 */
using System;
using System.IO;
using System.Windows;

using System.Windows.Media.Imaging;


namespace AllaNia.UserControls
{
    public partial class SliderImage
    {
        private readonly double _volume;
        public string ImgPath;
        private readonly string _mediaPath;
       
        public SliderImage(string imgPath, string mediaPath, double volume, string text)
        {
            InitializeComponent();
            _mediaPath = mediaPath;
            ImgPath = imgPath;
            _volume = volume;
            // Both text widths come from the main window's board size: width for txtMetin, height
            // for txtMetinAlt.
            txtMetin.Width = AllaNia.MainWindow.BoardWidth * 0.8;            
            txtMetinAlt.Width = AllaNia.MainWindow.BoardHeight * 0.8;
            txtMetinAlt.Text = text;
            txtMetin.Text = text;
            this.Loaded += UsrSingleSlayt_Loaded;
            this.Unloaded += UsrSingleSlayt_Unloaded;
        }
       
        /// <summary>
        /// Dropping the sources on Unloaded releases the picture and media when the slide leaves
        /// the tree.
        /// </summary>
        private void UsrSingleSlayt_Unloaded(object sender, RoutedEventArgs e)
        {
            img.Source = null;
            media.Source = null;
        }

        private void UsrSingleSlayt_Loaded(object sender, RoutedEventArgs e)
        {
            MediaYukle(_mediaPath);
            ResimYukle(ImgPath);
        }

        private void ResimYukle(string imgPath)
        {
            try
            {
                if (!File.Exists(imgPath))
                    return;
                // The bytes are copied into memory and decoded with OnLoad, so the file is not
                // kept open.
                using (MemoryStream stream = new MemoryStream(File.ReadAllBytes((imgPath))))
                    img.Source = (BitmapFrame.Create(stream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad));
            }
            catch (Exception ex)
            {
                AllaNia.Core.Services.CommonService.ShowMessage(ex.Message, "", "E222");
            }
        }

        /// <summary>
        /// Changes the live volume only; a later load still applies the volume given to the
        /// constructor.
        /// </summary>
        public void SetVolume(double volume)
        {

            media.Volume = volume;
        }
        
        private void MediaYukle(string mediaUrl)
        {
            try
            {
                
                if (!File.Exists(mediaUrl))
                    return;
                media.Source = new Uri(mediaUrl);
                media.Volume = _volume;
            }
            catch (Exception ex)
            {
                AllaNia.Core.Services.CommonService.ShowMessage(ex.Message, "", "E221");
            }
        }
    }
}
