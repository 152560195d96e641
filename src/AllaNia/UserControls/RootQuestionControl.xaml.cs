/*
 * A draggable window that shows a question cropped from its page image. The window is sized to fit
 * within 70% of the board's width and 65% of its height. It refuses to stay maximised, and the
 * crop uses the same resource lookup and pixel copy as RemoteSolutionImage.ToImage.
 */
using System;
using System.IO;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class RootQuestionControl
    {
        public int rootQuestionIdPub;

        public RootQuestionControl(Question rootQuestion)
        {
            rootQuestionIdPub = rootQuestion.QuestionId;
            InitializeComponent();
            StateChanged += Window_StateChanged;
            RenderQuestionImage(rootQuestion);
        }

        public void RenderQuestionImage(Question rootQuestion)
        {
            var img = ToImage(rootQuestion.Page, (int)rootQuestion.QuestionPositionLeft,
                (int)rootQuestion.QuestionPositionTop, (int)rootQuestion.W, (int)rootQuestion.H);

            // Here boyCanVar holds the pixel width and genisCanVar the height. standartGenisCanVar
            // and standartBoyCanVar become the window's Width and Height.
            double boyCanVar = img.PixelWidth;
            double genisCanVar = img.PixelHeight;
            var standartGenisCanVar = boyCanVar;
            var standartBoyCanVar = genisCanVar;
            // Only oversized images shrink, and both sides use the smaller ratio so the aspect is
            // kept. Example: on a 1920x1080 board, a 1600x600 image gives ratio min(1344/1600,
            // 702/600) = 0.84, so the window is 1344x504.
            if (boyCanVar > MainWindow.BoardWidth * 0.7 || genisCanVar > MainWindow.BoardHeight * 0.65)
            {
                var oran = Math.Min(((MainWindow.BoardWidth * 0.7) / boyCanVar),
                    (MainWindow.BoardHeight * 0.65) / genisCanVar);
                standartGenisCanVar = oran * img.PixelWidth;
                standartBoyCanVar = oran * img.PixelHeight;
            }

            Width = standartGenisCanVar;
            Height = standartBoyCanVar;
            rootQuestionImage.Source = img;
        }

        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void Window_StateChanged(object sender, EventArgs e)
        {
            // Maximising is undone at once by restoring Normal.
            if (WindowState == WindowState.Maximized) WindowState = WindowState.Normal;
        }

        /// <summary>
        /// DragMove only works while the left button is down, which this mouse-down event ensures.
        /// </summary>
        void _MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            DragMove();
        }

        /// <summary>
        /// Crops a width-by-height block starting at (x, y) from the page image into a new 96-dpi
        /// bitmap with the page's format and palette. Stride is width times whole bytes per pixel.
        /// If the block runs past the page, CopyPixels throws, and nothing here catches it.
        /// </summary>
        public BitmapFrame ToImage(int sayfaNo, int x, int y, int width, int height)
        {
            using (var ms =
                new MemoryStream(CommonService.Encrypt(new ResourceManager(CommonService.Resources.PageResource, Assembly.GetExecutingAssembly())
                    .GetObject("Page" + sayfaNo + "." + AppSettingsModel.PageImageExtension) as byte[])))
            {
                var img = new BitmapImage();
                img.BeginInit();
                img.CacheOption = BitmapCacheOption.OnLoad;
                img.StreamSource = ms;
                img.EndInit();

                var stride = width * ((img.Format.BitsPerPixel + 7) / 8);

                var rect = new Int32Rect(x, y, width, height);
                var pixels = new byte[stride * height];
                img.CopyPixels(rect, pixels, stride, 0);

                var wBitmap = new WriteableBitmap(width, height, 96, 96, img.Format, img.Palette);
                wBitmap.WritePixels(new Int32Rect(0, 0, width, height), pixels, stride, 0);
                return BitmapFrame.Create(wBitmap);
            }
        }
    }
}
