/*
 * Shows a question's image next to its solution image, loading both on Loaded and clearing them on
 * Unloaded. The question image is cut from an embedded page image, using the page number and the
 * question's stored rectangle. The solution image comes from a local jpg named by the question id
 * when that file exists. Otherwise it is downloaded from VideoSolutionUrl, but only if
 * CommonService reports a connection. Each loader shows its own errors in a message box, so a
 * failure in one still leaves the other image shown.
 */
using System;
using System.IO;
using System.Net;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Imaging;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class RemoteSolutionImage
    {
        private readonly Question _question;

        public RemoteSolutionImage(Question question)
        {
            try
            {
                InitializeComponent();
                _question = question;
                Loaded += solutionImage_Loaded;
                Unloaded += solutionImage_Unloaded;
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "SI", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// Clearing both sources releases the bitmaps when the control leaves the tree.
        /// </summary>
        private void solutionImage_Unloaded(object sender, RoutedEventArgs e)
        {
            imgCozum.Source = null;
            imgSoru.Source = null;
        }

        private void solutionImage_Loaded(object sender, RoutedEventArgs e)
        {
            LoadQuestionImage();
            LoadSoluitonImage();
            txtQuestionNo.Text = $"SORU - {_question.QuestionNo}";
        }

        private void LoadSoluitonImage()
        {
            try
            {
                var path = CommonService.Paths.BaseBookDirectory + $"Book\\Video\\QuizVideo\\C_{_question.QuestionId}.jpg";
                // With no local file and no connection, the throw sends the message to the catch
                // below and no solution image is shown.
                if (!File.Exists(path))
                {
                    if (CommonService.IsOnline())
                    {
                        _question.VideoSolutionUrl.Replace("https", "http");
                    }
                    else
                    {
                        throw new Exception("Çözüm için internet bağlantısı gereklidir.");
                    }
                }

                // A local file takes priority; otherwise the bytes come from the URL. Either
                // stream is disposed once OnLoad decoding has read it completely.
                using (var stream = File.Exists(path) ? (Stream)File.OpenRead(path) : GetStreamFromUrl(_question.VideoSolutionUrl))
                {
                    imgCozum.Source = BitmapFrame.Create(stream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    // Caps the displayed size at 1.5 times the bitmap's device-independent size,
                    // so layout cannot stretch it further.
                    imgCozum.MaxHeight = imgCozum.Source.Height * 1.5;
                    imgCozum.MaxWidth = imgCozum.Source.Width * 1.5;
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "SI", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// The whole response is downloaded before returning, so the caller gets a seekable
        /// in-memory stream and must dispose it.
        /// </summary>
        private static Stream GetStreamFromUrl(string url)
        {
            byte[] imageData = null;

            using (var wc = new WebClient())
                imageData = wc.DownloadData(url);

            return new MemoryStream(imageData);
        }

        private void LoadQuestionImage()
        {
            try
            {
                imgSoru.Source = ToImage(_question);
                imgSoru.MaxHeight = imgSoru.Source.Height * 1.5;
                imgSoru.MaxWidth = imgSoru.Source.Width * 1.5;
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "SI", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// Loads the page resource "Page{page}.{extension}", passes its bytes through
        /// CommonService.Encrypt, decodes them, and copies out the question's rectangle. Stride
        /// rounds bits per pixel up to whole bytes. Example: W 300 at 32 bpp gives 4 bytes per
        /// pixel and a stride of 1200, so H 200 needs a 240000-byte buffer. A rectangle outside the
        /// page makes CopyPixels throw, and LoadQuestionImage's catch handles that.
        /// </summary>
        public BitmapFrame ToImage(Question question)
        {
            using (var ms = new MemoryStream(CommonService.Encrypt(new ResourceManager(CommonService.Resources.PageResource, Assembly.GetExecutingAssembly()).GetObject("Page" + question.Page + "."
                + AppSettingsModel.PageImageExtension) as byte[])))
            {
                var img = new BitmapImage();
                img.BeginInit();
                img.CacheOption = BitmapCacheOption.OnLoad;
                img.StreamSource = ms;
                img.EndInit();

                var stride = (int)question.W * ((img.Format.BitsPerPixel + 7) / 8);

                var rect = new Int32Rect((int)question.QuestionPositionLeft, (int)question.QuestionPositionTop, (int)question.W, (int)question.H);
                var pixels = new byte[stride * (int)question.H];
                img.CopyPixels(rect, pixels, stride, 0);

                var wBitmap = new WriteableBitmap((int)question.W, (int)question.H, 96, 96, img.Format, img.Palette);
                wBitmap.WritePixels(new Int32Rect(0, 0, (int)question.W, (int)question.H), pixels, stride, 0);

                return BitmapFrame.Create(wBitmap);
            }
        }
    }
}
