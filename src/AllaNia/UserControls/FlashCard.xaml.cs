/*
 * Shows a two-sided flash card whose front and back images are PNG byte arrays read from an
 * embedded resource set. The constructor resolves both resource keys through SetCardNames, and the
 * images are decoded into imgFirstImage and imgSecondImage when the control loads. When a card
 * list is supplied, the previous and next buttons step through it with wrap-around and reload both
 * sides for the new card. Clicking an image or the reload button plays one of two storyboards to
 * flip between sides, and the close button raises FlashCardClosedEventHandler so the host can
 * remove the control.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Animation;
using System.Windows.Media.Imaging;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class FlashCard : UserControl
    {
        /// <summary>
        /// Prefix for the resource keys; SetCardNames appends suffixes to it, and FlashCard_Loaded
        /// skips loading when it is empty.
        /// </summary>
        private string _cardName;
        /// <summary>
        /// When true, image bytes are passed through CommonService.Encrypt before being decoded.
        /// </summary>
        private readonly bool _isProtected;
        #region Resimlerin Bilgileri

        /// <summary>
        /// Set only after a successful decode; ZoomImage refuses to resize a side whose flag is
        /// still false.
        /// </summary>
        private bool _firstImageLoaded;
        private bool _secondImageLoaded;

        /// <summary>
        /// Pixel sizes of the decoded bitmaps, used by ZoomImage as the base that the zoom factor
        /// multiplies.
        /// </summary>
        private int _firstImageWidth;     //Orjinal
        private int _firstImageHeight;    //Orjinal
        private int _secondImageWidth;    //Orjinal
        private int _secondImageHeight;   //Orjinal

        #endregion Değişkenler

        #region FlashCard Paketinin Alındığı Bilgiler

        /// <summary>
        /// Hold the resource key that was last tried for each side, which is the one that matched
        /// whenever the bytes below are non-null.
        /// </summary>
        private string _firstImagePath;
        private string _secondImagePath;

        /// <summary>
        /// Null when none of the three key patterns matched, and the load paths check this before
        /// decoding.
        /// </summary>
        private byte[] _fistImageBytes;
        private byte[] _secondImageBytes;

        #endregion FlashCard Paketinin Alındığı Bilgiler

        public event CloseObjectEventDelegate FlashCardClosedEventHandler;
        /// <summary>
        /// Optional; only the previous and next buttons and ShowFlashCard read it.
        /// </summary>
        private readonly List<string> _cardList;
        /// <summary>
        /// Zero-based position in _cardList, shown to the user as one higher, so index 0 of 5 reads
        /// "1 / 5".
        /// </summary>
        private int _cardNow;
        /// <summary>
        /// Selects which storyboard the next flip plays: true plays fcStroyBoard and false plays
        /// reverseStroyBoard.
        /// </summary>
        bool _first = true;
        /// <summary>
        /// SetCardNames runs here, so the byte arrays are ready before FlashCard_Loaded decodes
        /// them; the counter text is set only when a list is given.
        /// </summary>
        public FlashCard(string cardName, bool isProtected, List<string> cardList = null)
        {
            InitializeComponent();
            this._cardName = cardName;
            SetCardNames();
            this._isProtected = isProtected;
            Loaded += FlashCard_Loaded;
            this._cardList = cardList;
            if (_cardList != null)
            {
                this.txtCardNo.Text = (this._cardNow + 1).ToString() + @" / " + this._cardList.Count.ToString();
            }
        }
        
        /// <summary>
        /// For each side, tries three key patterns in order and stops at the first that yields a
        /// byte array; for a card named "A", the front tries "A-1.png", then "A_1.png", then
        /// "A_Sayfa_1.png". A missing key, or a resource that is not a byte[], leaves the field
        /// null, and after the third failure an error is shown while the field stays null.
        /// </summary>
        private void SetCardNames()
        {
            ResourceManager rm = new ResourceManager(CommonService.Resources.FlashCardResource,Assembly.GetExecutingAssembly());
            this._firstImagePath = this._cardName + "-1.png";
            this._fistImageBytes = rm.GetObject(this._firstImagePath) as byte[];
            if (this._fistImageBytes == null)
            {
                this._firstImagePath = this._cardName + "_1.png";
                this._fistImageBytes = rm.GetObject(this._firstImagePath) as byte[];
                if (this._fistImageBytes == null)
                {
                    this._firstImagePath = this._cardName + "_Sayfa_1.png";
                    this._fistImageBytes = rm.GetObject(this._firstImagePath) as byte[];
                    if (this._fistImageBytes == null)
                    {
                        CommonService.ShowError("Flash Card Bulunamadı!","Hata", "");
                    }
                }
            }

            this._secondImagePath = this._cardName + "-2.png";
            this._secondImageBytes = rm.GetObject(this._secondImagePath) as byte[];
            if (this._secondImageBytes == null)
            {
                this._secondImagePath = this._cardName + "_2.png";
                this._secondImageBytes = rm.GetObject(this._secondImagePath) as byte[];
                if (this._secondImageBytes == null)
                {
                    this._secondImagePath = this._cardName + "_Sayfa_2.png";
                    this._secondImageBytes = rm.GetObject(this._secondImagePath) as byte[];
                    if (this._secondImageBytes == null)
                    {
                        CommonService.ShowError("Flash Card Bulunamadı!", "Hata", "");
                    }
                }
            }
        }

        /// <summary>
        /// Sets the shared ActivityIsShowing flag, which makes NumericKeyboard's Enter button do
        /// nothing while it is true.
        /// </summary>
        private void FlashCard_Loaded(object sender, RoutedEventArgs e)
        {
            CommonService.ActivityIsShowing = true;
            if (this._cardName == "")
                return;
            if (this._fistImageBytes != null)
                this.LoadImage(this._fistImageBytes, this.imgFirstImage, out this._firstImageWidth, out this._firstImageHeight, out this._firstImageLoaded);
            if (this._secondImageBytes != null)
                this.LoadImage( this._secondImageBytes, this.imgSecondImage, out this._secondImageWidth, out this._secondImageHeight, out this._secondImageLoaded);
        }

        /// <summary>
        /// BitmapCacheOption.OnLoad decodes the whole image while the stream is open, so the bitmap
        /// stays usable after the using block disposes the stream. The width and height are pixel
        /// counts from the decoded frame, and imageLoaded is set only if decoding did not throw.
        /// </summary>
        private void LoadImage(byte[] imagebytes, Image container, out int imageWidth, out int imageHeight, out bool imageLoaded)
        {
            if (this._isProtected)
                imagebytes = CommonService.Encrypt(imagebytes);

            using (MemoryStream stream = new MemoryStream(imagebytes))
            {
                BitmapFrame bitmapImage = BitmapFrame.Create(stream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                container.Source = bitmapImage;
                imageWidth = bitmapImage.PixelWidth;
                imageHeight = bitmapImage.PixelHeight;
            }
            imageLoaded = true;
        }

        /// <summary>
        /// Plays the storyboard for the current side and then flips the flag, so successive clicks
        /// alternate between fcStroyBoard and reverseStroyBoard.
        /// </summary>
        private void Image_MouseDown(object sender, MouseButtonEventArgs e)
        {
            this.TransformEffect(this._first);
            this._first = !this._first;

        }

        /// <summary>
        /// Only raises the event and leaves removing the control to the subscriber.
        /// </summary>
        public void btnClose_Click(object sender, RoutedEventArgs e)
        {
            FlashCardClosedEventHandler?.Invoke(this);
        }
        /// <summary>
        /// Wraps from the first card to the last, so with 5 cards index 0 becomes 4; this path
        /// needs _cardList to have been passed to the constructor.
        /// </summary>
        public void btnPrevious_Click(object sender, RoutedEventArgs e)
        {
            this._cardNow--;
            if (this._cardNow == -1)
                this._cardNow = this._cardList.Count-1; 
            this.ShowFlashCard(this._cardNow);
            
        }
        /// <summary>
        /// Wraps from the last card to the first, so with 5 cards index 4 becomes 5 and is reset to
        /// 0.
        /// </summary>
        public void btnNext_Click(object sender, RoutedEventArgs e)
        {
            this._cardNow++;
            if (this._cardNow == this._cardList.Count)
                this._cardNow = 0;
            this.ShowFlashCard(this._cardNow);
        }

        /// <summary>
        /// Rebuilds both sides for the given index by updating the counter, resolving the resource
        /// keys again and decoding both images. Any exception, including one from a missing image,
        /// is reported through ShowMessage with code "E220" instead of propagating.
        /// </summary>
        private void ShowFlashCard(int cardIndex)
        {
            try
            {
                this.txtCardNo.Text = (cardIndex + 1).ToString() + @" / " + this._cardList.Count.ToString();
                // The list entry becomes the prefix that SetCardNames appends its three suffixes
                // to.
                this._cardName = this._cardList[cardIndex];
                this.SetCardNames();
                this.LoadImage( this._fistImageBytes, this.imgFirstImage, out this._firstImageWidth, out this._firstImageHeight, out this._firstImageLoaded);
                this.LoadImage(this._secondImageBytes, this.imgSecondImage, out this._secondImageWidth, out this._secondImageHeight, out this._secondImageLoaded);

            }
            catch (Exception e)
            {
                CommonService.ShowMessage(e.Message, "", "E220");
            }

        }

        private void sliderZoom_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
        }

        /// <summary>
        /// Scales only the sides that are visible (opacity above zero) and already loaded, then
        /// centres each side in grdOuter through Canvas offsets. For example, an 800-pixel-wide
        /// image with coef 0.5 becomes 400 wide, and in a 1000-wide grdOuter its left offset is
        /// (1000 - 400) / 2 = 300.
        /// </summary>
        private void ZoomImage(double coef)
        {
            if (this.imgFirstImage.Opacity > 0)
            {
                if (this._firstImageLoaded == false)
                    return;

                this.imgFirstImage.Width = this._firstImageWidth*coef;
                this.imgFirstImage.Height = this._firstImageHeight*coef;
                Canvas.SetLeft(this.imgFirstImage, (this.grdOuter.ActualWidth - this.imgFirstImage.Width)/2);
                Canvas.SetTop(this.imgFirstImage, (this.grdOuter.ActualHeight - this.imgFirstImage.Height)/2);
            }

            if (this.imgSecondImage.Opacity <= 0)
                return;

            if (this._secondImageLoaded == false)
                return;

            this.imgSecondImage.Width = this._secondImageWidth*coef;
            this.imgSecondImage.Height = this._secondImageHeight*coef;
            Canvas.SetLeft(this.imgSecondImage, (this.grdOuter.ActualWidth - this.imgSecondImage.Width)/2);
            Canvas.SetTop(this.imgSecondImage, (this.grdOuter.ActualHeight - this.imgSecondImage.Height)/2);
        }

        /// <summary>
        /// Flips the flag before playing, unlike Image_MouseDown, so the storyboard played matches
        /// the new value of _first.
        /// </summary>
        private void btnReload_Click(object sender, RoutedEventArgs e)
        {
            this._first = !this._first;
            this.TransformEffect(this._first);

        }



        /// <summary>
        /// Both storyboards are looked up by key in this control's Resources and cast directly to
        /// Storyboard.
        /// </summary>
        private void TransformEffect(bool first)
        {
            if (first)
            {
                ((Storyboard)this.Resources["fcStroyBoard"]).Begin();
            }
            else
            {
                ((Storyboard)this.Resources["reverseStroyBoard"]).Begin();

            }
        }

        /// <summary>
        /// Marks the event handled so it stops bubbling, then records the pointer and image start
        /// positions in MoveClass's static fields; a press that arrives while MoveClass.moving is
        /// already true is ignored.
        /// </summary>
        private void img_MouseDown(object sender, MouseButtonEventArgs e)
        {
            e.Handled = true;
            if (MoveClass.moving == true)
                return;
            MoveClass.moving = true;
            MoveClass.MouseFirstPositon = new Point(e.GetPosition(this).X, e.GetPosition(this).Y);
            MoveClass.ImageFirstPosition = new Point(Canvas.GetLeft((FrameworkElement)sender), Canvas.GetTop((FrameworkElement)sender));
        }

        /// <summary>
        /// Clears the shared moving flag that img_MouseDown set, which allows the next press to
        /// start a new move.
        /// </summary>
        private void img_MouseUp(object sender, MouseButtonEventArgs e)
        {
            if (MoveClass.moving == false)
                return;
            MoveClass.moving = false;
        }

    }
}
