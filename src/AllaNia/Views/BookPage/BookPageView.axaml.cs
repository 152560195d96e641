/*
 * Shows one book page as a bitmap. The numbered constructor stores the page number and loads the
 * XAML, which also finds the pageImage control. It then decodes that page's resource bytes into
 * the image.
 */
using System.IO;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using Avalonia.Media.Imaging;
using Avalonia.Threading;
using AllaNia.Services;

namespace AllaNia.Views.BookPage
{
    public class BookPageView : UserControl
    {
        public Image _pageImage = null!;
        private int _pageNumber;

        public BookPageView()
        {
            InitializeComponent();
        }

        public BookPageView(int pageNumber)
        {
            _pageNumber = pageNumber;
            ZIndex = -1;
            // Must run before LoadImageSource, because it assigns _pageImage.
            InitializeComponent();

            LoadImageSource();
        }


        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
            _pageImage = this.FindControl<Image>("pageImage");
        }

        public void LoadImageSource()
        {
          // The resource name is built from the page number, so page 3 reads "Page3.adv".
          using( var xStream = new MemoryStream(ResourceReader.GetResourceBytes(ResourceType.PageResource,"Page"+_pageNumber+".adv", true)))
                _pageImage.Source = new Bitmap(xStream);

          ZIndex = -9999;
        }
        
    }
}
