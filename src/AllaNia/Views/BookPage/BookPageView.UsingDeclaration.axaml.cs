/*
 * Shows one book page as an image. The page-number constructor loads the markup, finds the
 * pageImage control, then decodes that page's resource bytes into a bitmap.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using Avalonia.Media.Imaging;
using AllaNia.Services;
using System.IO;

namespace AllaNia.Views.BookPage
{
    public class BookPageView : UserControl
    {
        public Image _pageImage;
        int _pageNumber;
        public BookPageView()
        {
            InitializeComponent();
        }
        public BookPageView(int pageNumber)
        {
            _pageNumber = pageNumber;
            // Keeps the page behind its siblings while it loads; LoadImageSource later lowers it
            // to -9999.
            ZIndex = -1;
            InitializeComponent();
            // Must follow InitializeComponent, which looks up the _pageImage control this call
            // writes to.
            LoadImageSource();
        }
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);

            _pageImage = this.FindControl<Image>("pageImage");
        }
        public void LoadImageSource()
        {
            // The resource name is "Page" followed by the number and ".adv", so page 3 reads
            // Page3.adv.
            using var stream = new MemoryStream(ResourceReader.GetResourceBytes(ResourceType.PageResource, "Page" + _pageNumber + ".adv", true));
            _pageImage.Source = new Bitmap(stream);
            ZIndex = -9999;
        }
    }
}
