/*
 * Represents one card of a memory game whose face is either text or an image from the resource
 * set, chosen once the control has loaded. Flipping, reloading and solving each start a storyboard
 * from the control's resources. Reload and Solve also set IsUsed on the shared ActivityDetail, so
 * the card's used state lives in that object rather than in the control.
 */
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Media.Imaging;

namespace AllaNia.ActivityButtons
{
    /// <summary>
    /// Interaction logic for MemoryGameButtonControl.xaml
    /// </summary>
    public partial class MemoryGameButtonControl : UserControl
    {
        public ActivityDetail ActivityDetail;
        public Point InitialPosition;
        public double InitialWidth;
        public double InitalHegiht;
        public event ActivityDetailButtonClickedEvetnHandler ButtonClicked;
        
        public MemoryGameButtonControl(ActivityDetail dragDropData)
        {
            InitializeComponent();

            this.ActivityDetail = dragDropData;
            Loaded += _Loaded;
        }

        void _Loaded(object sender, RoutedEventArgs e)
        {
            // These record the declared Width and Height, which are NaN if never set.
            this.InitialWidth = this.Width;
            this.InitalHegiht = this.Height;
            
            // Non-empty text wins; only a card without text gets the image, and its text block is
            // then hidden.
            if (!string.IsNullOrEmpty(ActivityDetail.Text))
            {
                txtVocabulary.Text = ActivityDetail.Text;
            }
            else
            {
                this.PlaceImage(this.ActivityDetail.ImagePath);
                this.txtVocabulary.Visibility = System.Windows.Visibility.Hidden;
            }
        }
        
        public void PlaceImage(string imagePath)
        {
            // A missing resource entry, or a missing imgSecondImage element, leaves the background
            // unchanged.
            var frame = new ResourceManager(CommonService.Resources.ActivitiesImagesResource, Assembly.GetExecutingAssembly()).GetObject(imagePath + ".png") as byte[];
            if (frame == null) return;

            if (this.imgSecondImage == null) return;
            var imgBrush = new ImageBrush()
            {
                ImageSource = this.ToImage(frame),
            };

            // The image is applied as the element's background brush, not as an Image source.
            imgSecondImage.Background = imgBrush;
        }

        public void TransformEffect(bool reverse)
        {
            // False plays the forward flip storyboard, and true plays the reverse one.
            if (!reverse)
            {
                ((Storyboard)this.Resources["fcStroyBoard"]).Begin();
            }
            else
            {
                ((Storyboard)this.Resources["reverseStroyBoard"]).Begin();
            }
        }
        
        public void Flip(bool reverse)
        {
            TransformEffect(reverse);
        }

        public void Reload()
        {
            ((Storyboard)this.Resources["reloadStroyBoard"]).Begin();
            this.ActivityDetail.IsUsed = false;
        }

        public void Solve()
        {
            ((Storyboard)this.Resources["fcStroyBoard"]).Begin();
            this.ActivityDetail.IsUsed = true;
        }

        public BitmapImage ToImage(byte[] array)
        {
            using (var ms = new System.IO.MemoryStream(array))
            {
                var image = new BitmapImage();
                image.BeginInit();
                image.CacheOption = BitmapCacheOption.OnLoad;
                image.StreamSource = ms;
                image.EndInit();

                return image;
            }
        }
    }
}
