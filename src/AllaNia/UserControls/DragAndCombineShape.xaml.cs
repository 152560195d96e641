/*
 * Shows one answer item as text or image, using the same "::", "{F18" and "jpg" parsing as
 * CombineShapeLeft, and rewrites the passed QuestionAnswer in place. It exposes its bounds within
 * the parent Canvas and its frame brush, and plays wrong or right storyboards. Unlike
 * CombineShapeLeft, it raises no completion event.
 */
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Media.Imaging;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Interaction logic for DragAndCombineShape.xaml
    /// </summary>
    public partial class DragAndCombineShape : UserControl
    {
        public QuestionAnswer QuestionAnswer;
        /// <summary>
        /// Takes the control's origin translated into the parent canvas as the corner, plus
        /// ActualWidth/ActualHeight. Before layout those are 0, so the size is empty.
        /// </summary>
        public Rect rectangle
        {
            get
            {
                var p =
                this.TranslatePoint(
                new System.Windows.Point(0, 0), this.Parent as Canvas);

                return new Rect(p.X, p.Y, this.ActualWidth, this.ActualHeight);
            }
        }
        public SolidColorBrush FrameSolidColorBrush
        {
            get { return (SolidColorBrush)frame.Fill; }
            set { this.frame.Fill = value; }
        }
        public DragAndCombineShape(QuestionAnswer soruCevapData)
        {
            InitializeComponent();
            QuestionAnswer = soruCevapData;

            var dots = new[] { "::" };
            var seperators = soruCevapData.Text.Split(dots, StringSplitOptions.None);

            // For "Elma::2", Text becomes "Elma" and AnswerIndex 2. An unparsable index leaves
            // AnswerIndex at 0.
            if (seperators.Count() > 1)
            {
                soruCevapData.Text = seperators[0];
                int.TryParse(seperators[1], out soruCevapData.AnswerIndex);
            }

            // Removes the first and last four characters; the text must be at least eight
            // characters long.
            if (soruCevapData.Text.StartsWith("{F18"))
                soruCevapData.Text = soruCevapData.Text.Substring(4, (soruCevapData.Text.Length - 8));

            // The case-sensitive check runs after stripping.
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
                // BaseBookDirectory must end with a separator, since the path is built by
                // concatenation.
                var imagePath = CommonService.Paths.BaseBookDirectory + @"Book\Images\ActivityImages\" + imageName;
                if (File.Exists(imagePath))
                {
                    txtMetin.Visibility = Visibility.Collapsed;
                    img.Visibility = Visibility.Visible;

                    // OnLoad decodes the image before the stream is disposed, so the file is not
                    // kept open.
                    using (var stream = new MemoryStream(File.ReadAllBytes(imagePath)))
                        img.Source = BitmapFrame.Create(stream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                }
                else
                {
                    txtMetin.Text = imageName + " dosyası eksik!";
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E302");
            }
        }
        public void WrongEffect()
        {
            try
            {
                // A missing resource throws inside the try and is swallowed, so the effect
                // silently does nothing.
                Storyboard sb = FindResource("Storyboard2") as Storyboard;
                if (sb == null)
                {
                    return;
                }

                // No Completed handler is attached, so callers cannot learn from this control when
                // the effect ends.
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

                sb.Begin(this);
            }
            catch (Exception)
            {
            }
        }
    }
}
