/*
 * Shows one exam question's picture at a size that fits the board. On Loaded, the id given to the
 * constructor picks the "<id>.jpg" byte array from the quiz image resources. The bytes are passed
 * through CommonService.Encrypt and decoded into a frame. The image element then gets the frame's
 * own pixel size, or is scaled down to fit within 90% of MainWindow's board.
 */
using System;
using System.IO;
using System.Reflection;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Imaging;

namespace AllaNia.Exam
{
    public partial class QuestionPreview 
    {
        private readonly int _questionId;

        public QuestionPreview(int soruId)
        {
            InitializeComponent();
            _questionId = soruId;
            Loaded += usrSoruOnizleme_Loaded;
        }

        private void usrSoruOnizleme_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                // The resource key is the id plus ".jpg", so id 42 looks up "42.jpg".
                var imageName = _questionId + ".jpg";
                var bytes =
                    new System.Resources.ResourceManager(Core.Services.CommonService.Resources.QuizImagesResource, Assembly.GetExecutingAssembly())
                        .GetObject(imageName) as byte[];
                if (bytes == null) throw new Exception("Soru resmi yok\n" + imageName);
                using (var ms = new MemoryStream(Core.Services.CommonService.Encrypt(bytes)))
                {
                    // OnLoad reads the whole stream now, so the frame stays usable after the
                    // MemoryStream is disposed.
                    var bmpFrame = BitmapFrame.Create(ms, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    var imgWidth = bmpFrame.PixelWidth;
                    var imgHeight = bmpFrame.PixelHeight;
                    if (imgWidth > MainWindow.BoardWidth * 0.9 || imgHeight > MainWindow.BoardHeight * 0.9)
                    {
                        // One ratio for both sides keeps the aspect ratio. With a 1000x800 board
                        // the limits are 900x720, so a 1800x600 image gets min(0.5, 1.2) = 0.5 and
                        // is shown at 900x300.
                        var oran = Math.Min((MainWindow.BoardWidth * 0.9 / imgWidth),
                            (MainWindow.BoardHeight * 0.9 / imgHeight));
                        imgSoru.Width = oran * bmpFrame.PixelWidth;
                        imgSoru.Height = oran * bmpFrame.PixelHeight;
                    }
                    else
                    {
                        imgSoru.Width = bmpFrame.PixelWidth;
                        imgSoru.Height = bmpFrame.PixelHeight;
                    }
                    imgSoru.Source = bmpFrame;
                }
            }
            catch (Exception)
            {
            }
        }
    }
}
