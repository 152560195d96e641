/*
 * A panel that shows one image from a link and reports its pixel size. Any mouse-down on it raises
 * ActivityClosed so the holder can remove it.
 */
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using AllaNia.Core.Events;
using AllaNia.Core.Models;

namespace AllaNia.UserControls
{
    public partial class InfoImage : UserControl
    {
        private readonly string _imageLink;
        private readonly BitmapFrame _bitmapFrame;

        public double ImageWidth;
        public double ImageHeight;
        public event CloseObjectEventDelegate ActivityClosed;
        public InfoImage(string imageLink)
        {
            InitializeComponent();
            _imageLink = imageLink;
            AppSettingsModel.SetBg(brdInfo);

            // With a null or empty link there is no image, and ImageWidth and ImageHeight stay 0.
            if (string.IsNullOrEmpty(_imageLink)) return;

            // A malformed link makes the Uri constructor throw out of this constructor. Only the
            // first frame of the decoded image is used.
            var decoder = BitmapDecoder.Create(new System.Uri(_imageLink), BitmapCreateOptions.None, BitmapCacheOption.None);
            var metaImage = decoder.Frames[0];
            // These are pixel dimensions of the source. Holders can read them to size the panel.
            ImageWidth = metaImage.PixelWidth;
            ImageHeight = metaImage.PixelHeight;

            infoImage.Source = metaImage;
        }

        private void UIElement_OnMouseDown(object sender, MouseButtonEventArgs e)
        {
            ActivityClosed?.Invoke(this);
        }
    }
}
