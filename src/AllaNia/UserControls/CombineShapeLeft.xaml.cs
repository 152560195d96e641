/*
 * Shows one answer item as text or as an image, and plays a wrong or right storyboard that raises
 * AnimasyonTamamlandi when it finishes. HolePoint and the frame brush are exposed for the caller.
 * The constructor parses and rewrites the passed QuestionAnswer in place: a "::" suffix becomes
 * AnswerIndex, a "{F18" wrapper is stripped, and text ending in "jpg" is loaded from the book's
 * activity image folder.
 */
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Annotations;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Media.Animation;
using System.IO;

namespace AllaNia.UserControls
{
    public partial class CombineShapeLeft : UserControl
    {
        public event AnimationCopmletedEventHandler AnimasyonTamamlandi;

        public QuestionAnswer QuestionAnswer;
        /// <summary>
        /// Adds this control's canvas offsets to delik's offsets inside it: control at (100,50)
        /// with delik at (20,30) gives (120,80). Both need Canvas.Left/Top set, otherwise the
        /// result is NaN.
        /// </summary>
        public Point HolePoint
        {
            get
            {
                var left = Canvas.GetLeft(this);
                var top = Canvas.GetTop(this);
                return new Point(left + Canvas.GetLeft(delik), top + Canvas.GetTop(delik));
            }
        }
        public SolidColorBrush FrameColorBrush
        {
            // Assumes the frame fill is a SolidColorBrush; any other brush type makes the getter
            // throw InvalidCastException.
            get { return (SolidColorBrush)frame.Fill; }
            set { frame.Fill = value; }
        }
        public void WrongEffect()
        {
            try
            {
                // FindResource throws when the key is missing; the empty catch swallows that, so
                // nothing plays and no completion event fires.
                Storyboard sb = FindResource("Storyboard2") as Storyboard;
                if (sb == null)
                {
                    return;
                }
                // The handler is detached before it is attached to the shared resource, so repeated
                // effects raise AnimasyonTamamlandi once per finish.
                sb.Completed -= sb_Completed;
                sb.Completed += sb_Completed;
                // Begin(this) runs the storyboard against this control's own named elements.
                sb.Begin(this);
            }
            catch (Exception)
            {
            }
        }
        public void RightEffect()
        {
            try
            {
                Storyboard sb = FindResource("Storyboard3") as Storyboard;
                if (sb == null)
                {
                    return;
                }
                // Shares sb_Completed with WrongEffect, so the event does not say which effect
                // ended.
                sb.Completed -= sb_Completed;
                sb.Completed += sb_Completed;
                sb.Begin(this);
            }
            catch (Exception)
            {
            }
        }

        void sb_Completed(object sender, EventArgs e)
        {
            // Skipped when no handler is attached.
            AnimasyonTamamlandi?.Invoke();
        }

        public CombineShapeLeft(QuestionAnswer soruCevapData)
        {
            InitializeComponent();
            QuestionAnswer = soruCevapData;

            var dots = new[] { "::" };
            // For "Elma::2", Text becomes "Elma" and AnswerIndex 2. Parts after a second "::" are
            // dropped, and an unparsable index leaves AnswerIndex at 0.
            var seperators = soruCevapData.Text.Split(dots, StringSplitOptions.None);
            if (seperators.Count() > 1)
            {
                soruCevapData.Text = seperators[0];
                int.TryParse(seperators[1], out soruCevapData.AnswerIndex);
            }

            // Drops the first four and the last four characters, so the text must be at least
            // eight characters long.
            if (soruCevapData.Text.StartsWith("{F18"))
                soruCevapData.Text = soruCevapData.Text.Substring(4, (soruCevapData.Text.Length - 8));

            // Runs after stripping, so a wrapped image name still matches; the check is
            // case-sensitive, so "JPG" shows as text.
            if (soruCevapData.Text.EndsWith("jpg"))
            {
                //Görsel Yerleştir
                PlaceImage(soruCevapData.Text);
                return;
            }
            txtMetin.Text = soruCevapData.Text;
        }

        private void PlaceImage(string imageName)
        {
            try
            {
                // Plain concatenation, so BaseBookDirectory must end with a path separator.
                var imagePath = CommonService.Paths.BaseBookDirectory + @"Book\Images\ActivityImages\" + imageName;
                if (File.Exists(imagePath))
                {
                    txtMetin.Visibility = Visibility.Collapsed;
                    img.Visibility = Visibility.Visible;

                    // Reading the file into memory and decoding with OnLoad lets the stream be
                    // disposed at once without keeping the file open.
                    using(var stream=new MemoryStream(File.ReadAllBytes(imagePath)))
                        img.Source = BitmapFrame.Create(stream, BitmapCreateOptions.None, System.Windows.Media.Imaging.BitmapCacheOption.OnLoad);
                }
                else
                {
                    // The text stays visible, naming the missing file.
                    txtMetin.Text = imageName + " dosyası eksik!";
                }
            }
            catch (Exception ex)
            {
                // Any other failure is reported with code E302.
                CommonService.ShowMessage(ex.Message, "", "E302");
            }
        }
    }
}
