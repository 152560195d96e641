/*
 * Shows a question's picture, its solution picture and its number. On Loaded, the question picture
 * is cut from an embedded page picture, the solution picture is read from an embedded quiz
 * resource, and both are capped at one and a half times their own size. Resource bytes go through
 * CommonService.Encrypt before decoding. Unloaded clears both sources, and errors are shown in an
 * error box titled Hata.
 */
using System;
using System.Reflection;
using System.IO;
using System.Windows;

using System.Windows.Media.Imaging;
using System.Resources;
using AllaNia.Core.Services;
using CommonService = AllaNia.Core.Services.CommonService;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Çözüm resmini gösterir.
    /// </summary>
    public partial class SolutionImage
    {
        private readonly AllaNia.Core.Models.Question _question;
        public SolutionImage(AllaNia.Core.Models.Question question)
        {
            try
            {
                InitializeComponent();
                _question = question;                
                this.Loaded += new RoutedEventHandler(solutionImage_Loaded);
                this.Unloaded += new RoutedEventHandler(solutionImage_Unloaded);
            }
            catch (Exception ex)
            {
                AllaNia.Core.Services.CommonService.ShowError(ex.Message, "Hata", "SI", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        private void solutionImage_Unloaded(object sender, RoutedEventArgs e)
        {
            imgCozum.Source = null;
            imgSoru.Source = null;            
        }

        /// <summary>
        /// Each picture has its own try block, so a failure in one still lets the other and the
        /// number appear.
        /// </summary>
        void solutionImage_Loaded(object sender, RoutedEventArgs e)
        {
            LoadQuestionImage();
            LoadSoluitonImage();
            txtQuestionNo.Text = String.Format("SORU - {0}", _question.QuestionNo);   
        }

        private void LoadSoluitonImage()
        {
            try
            {
                // QuestionId 57 looks up the resource named C_57.jpg.
                string imgName = "C_" + _question.QuestionId + ".jpg";

                ResourceManager rm = new ResourceManager(AllaNia.Core.Services.CommonService.Resources.QuizImagesResource, Assembly.GetExecutingAssembly());
                var resource = rm.GetObject(imgName) as byte[];

                // A missing or empty resource is turned into an exception and shown by the catch
                // below.
                if (resource == null) throw new Exception("Soru bulunamadı!\n" + imgName);
                if (resource.Length == 0) throw new Exception("Soru resmi boş!\n" + imgName);

                using (MemoryStream stream = new MemoryStream(CommonService.Encrypt(resource)))
                {
                    imgCozum.Source = BitmapFrame.Create(stream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    // A picture of 400 by 300 can grow to at most 600 by 450.
                    imgCozum.MaxHeight = imgCozum.Source.Height*1.5;
                    imgCozum.MaxWidth = imgCozum.Source.Width*1.5;
                }
            }
            catch (Exception ex)
            {
                AllaNia.Core.Services.CommonService.ShowError(ex.Message, "Hata", "SI", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        private void LoadQuestionImage()
        {
            try
            {
                // If ToImage throws, for example for a region outside the page, the catch shows
                // the error and the size caps are not set.
                imgSoru.Source = ToImage(_question);
                imgSoru.MaxHeight = imgSoru.Source.Height * 1.5;
                imgSoru.MaxWidth = imgSoru.Source.Width * 1.5; 
            }
            catch (Exception ex)
            {
                AllaNia.Core.Services.CommonService.ShowError(ex.Message, "Hata", "SI", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// Cuts the question's W by H region, starting at QuestionPositionLeft and
        /// QuestionPositionTop, out of the page picture named from its page number and the page
        /// extension setting. Fractional values are cut down by the int casts.
        /// </summary>
        public BitmapFrame ToImage(AllaNia.Core.Models.Question question)
        {
            ResourceManager rm = new ResourceManager(AllaNia.Core.Services.CommonService.Resources.PageResource, Assembly.GetExecutingAssembly());

            using (MemoryStream memory = new MemoryStream(CommonService.Encrypt((rm.GetObject("Page" + question.Page + "." + AllaNia.Core.Models.AppSettingsModel.PageImageExtension) as byte[]))))
            {
                BitmapImage bitmapImage = new BitmapImage();
                bitmapImage.BeginInit();
                // OnLoad decodes during EndInit, while the stream is still open inside the using
                // block.
                bitmapImage.CacheOption = BitmapCacheOption.OnLoad;
                bitmapImage.StreamSource = memory;
                bitmapImage.EndInit();
                // Bytes per pixel round up: 32 bits gives 4, so a width of 300 makes rows of 1200
                // bytes and a buffer of 1200 times H.
                int stride = (int)question.W * ((bitmapImage.Format.BitsPerPixel + 7) / 8);
                Int32Rect rect = new Int32Rect((int)question.QuestionPositionLeft, (int)question.QuestionPositionTop, (int)question.W, (int)question.H);
                byte[] pixelData = new byte[stride * (int)question.H];
                bitmapImage.CopyPixels(rect, pixelData, stride, 0);
                // The copy keeps the page's pixel format and palette at 96 DPI, so the copied
                // bytes are written back unchanged.
                WriteableBitmap writeable = new WriteableBitmap((int)question.W, (int)question.H, 96, 96, bitmapImage.Format, bitmapImage.Palette);
                writeable.WritePixels(new Int32Rect(0, 0, (int)question.W, (int)question.H), pixelData, stride, 0);

                return BitmapFrame.Create(writeable);
            }
            
        }
    }
}
