/*
 * Shows one activity item as a framed tile with an image and a caption, placed on a canvas for
 * drag-and-drop activities. The constructor fills the image and text from the ActivityDetail. The
 * Loaded handler then fits the inner canvas, frame and image grid to the rendered size and centres
 * the hole ellipse, whose position HolePoint reports in parent-canvas coordinates. The effect
 * methods play the wrong or right storyboards.
 */
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System;
using System.IO;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Media.Imaging;
using System.Windows.Resources;
using System.Windows.Shapes;

namespace AllaNia.ActivityButtons
{
    /// <summary>
    /// Interaction logic for DragDropButtonContol.xaml
    /// </summary>
    public partial class DragDropButtonContol :UserControl
    {
        public ActivityDetail ActivityDetail;
        public Point InitialPosition;
        public double InitialWidth;
        public double InitalHegiht;
        public bool IsCopy;

        public event ActivityDetailButtonClickedEvetnHandler ButtonClicked;

        /// <summary>
        /// Top-left corner of the ellipse in the parent canvas: the control's Canvas.Left/Top plus
        /// the ellipse's offset inside it. A control at left 100 with the ellipse at 45 gives X
        /// 145. The value is valid once Loaded has placed the ellipse.
        /// </summary>
        public System.Windows.Point HolePoint
        {
            get
            {
                return new System.Windows.Point( Canvas.GetLeft(this) + Canvas.GetLeft(ellipseHolePoint), Canvas.GetTop(this) + Canvas.GetTop(ellipseHolePoint));
            }
            
        }

        public Ellipse EllipseHolePoint
        {
            get
            {
                return ellipseHolePoint;
            }
        }

        /// <summary>
        /// Bounds in the coordinates of the parent canvas, built from the translated origin and the
        /// rendered ActualWidth and ActualHeight, which are zero before layout.
        /// </summary>
        public Rect Rectangle
        {
            get
            {
                var topLeftCornerPoint=this.TranslatePoint(new Point(0, 0), this.Parent as Canvas);
                return new Rect(topLeftCornerPoint.X, topLeftCornerPoint.Y, this.ActualWidth, this.ActualHeight);
            }
        }

        public SolidColorBrush FrameSolidColorBrush
        {
            get
            {
                return (SolidColorBrush)brdFrame.BorderBrush;
            }
            set
            {
                brdFrame.BorderBrush = value;
            }
        }
        
        public DragDropButtonContol(ActivityDetail dragDropData,bool showImage=true)
        {
            InitializeComponent();
            this.ActivityDetail = dragDropData;
            
            this.PlaceImage(dragDropData.ImagePath);
            this.PlaceText(dragDropData.Text);
            Loaded += DragDropButtonContol_Loaded;

  
            // Collapsed, unlike the Hidden used by HideImage, removes the image and caption from
            // layout entirely.
            img.Visibility = showImage ? Visibility.Visible : Visibility.Collapsed;
            txtText.Visibility = showImage ? Visibility.Visible : Visibility.Collapsed;
        }
        
        public void PlaceImage(string imagePath)
        {
            // Reads the entry named imagePath plus ".png" as bytes; a missing entry, or one that
            // is not a byte array, leaves the current image as it is.
            var frame = new ResourceManager(CommonService.Resources.ActivitiesImagesResource, Assembly.GetExecutingAssembly()).GetObject(imagePath + ".png") as byte[];
            if (frame == null) return;
            if (img != null)
            {
                img.Source = this.ToImage(frame);
            }
        }

        public void PlaceText(string text)
        {
            if (string.IsNullOrEmpty(text)) return;
            txtText.Text = text;
        }

        private void DragDropButtonContol_Loaded(object sender, RoutedEventArgs e)
        {
            // Width and Height are the declared sizes, NaN when never set, whereas the sizing
            // below uses the rendered ActualWidth and ActualHeight.
            InitialWidth = Width;
            InitalHegiht = Height;

            canvasDragDropButton.Width = this.ActualWidth;
            canvasDragDropButton.Height = this.ActualHeight;

            // The frame is inset by 5 and the image grid by 10, so a 100 by 80 control gets a 95
            // by 75 frame and a 90 by 70 grid.
            brdFrame.Width = this.ActualWidth-5;
            brdFrame.Height = this.ActualHeight - 5;

            grdImage.Width = this.ActualWidth - 10;
            grdImage.Height = this.ActualHeight - 10;
            
            // Centres the ellipse: with a control 100 wide and an ellipse 10 wide, its left
            // becomes 45.
            Canvas.SetTop(ellipseHolePoint, (this.ActualHeight - ellipseHolePoint.ActualHeight) / 2);
            Canvas.SetLeft(ellipseHolePoint, (this.ActualWidth - ellipseHolePoint.ActualWidth) / 2);
        } 
       
        public void ShowImage()
        {
            img.Visibility = Visibility.Visible;
            txtText.Visibility = Visibility.Visible;
        }
        
        public void HideImage()
        {
            img.Visibility = Visibility.Hidden;
            txtText.Visibility = Visibility.Hidden;
        }
        
        public void WrongEffect()
        {  
            // FindResource throws when the key is not found, so the catch turns a missing
            // storyboard into a no-op.
            try
            {
                var storyBoard = this.FindResource("Storyboard2") as Storyboard;
                if (storyBoard == null) return;
                storyBoard.Begin();
            }
            catch (Exception ex)
            {
            }
        }
        
        public void RightEffect()
        {
            try
            {
                var storyBoard = this.FindResource("Storyboard3") as Storyboard;
                if (storyBoard == null) return;
                storyBoard.Begin();
            }
            catch (Exception ex)
            {
            }
        }

        public BitmapImage ToImage(byte[] array)
        {
            using (var ms = new System.IO.MemoryStream(array))
            {
                var image = new BitmapImage();
                image.BeginInit();
                // OnLoad decodes the whole image during EndInit, so the stream can be disposed
                // when the using block ends and the returned bitmap stays usable.
                image.CacheOption = BitmapCacheOption.OnLoad;
                image.StreamSource = ms;
                image.EndInit();

                return image;
            }
        }
    }
}
