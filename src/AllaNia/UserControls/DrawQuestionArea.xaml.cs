/*
 * Shows a written-answer question area whose magnifier icon toggles a panel holding the question's
 * solution picture. The constructor stores the question's identifiers and wires the icon. The
 * click handler loads the picture from disk on the first opening only, then hands the new open
 * state to SavePageContent.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;

using System.Windows.Media.Effects;
using AllaNia.Core.Services;
using Media = System.Windows.Media;

namespace AllaNia.UserControls
{
    /// <summary>
    /// DrawQuestionArea.xaml etkileşim mantığı
    /// </summary>
    public partial class DrawQuestionArea
    {        
        /// <summary>
        /// Public fields are set once by the constructor; QuestionId alone picks the solution
        /// picture file.
        /// </summary>
        public int QuestionNumber;
        public int QuestionId;
        public string TestId;
        public string Answer;
        public string PageNumber;
       
        /// <summary>
        /// The answer and numbering are not checked here.
        /// </summary>
        public DrawQuestionArea(string answer, int questionNo, string testId, int questionId, string pageNumber)
        {
            InitializeComponent();
            Answer = answer;
            QuestionNumber = questionNo;
            QuestionId = questionId;
            TestId = testId;
            PageNumber = pageNumber;
            magnifyIcon.MouseLeftButtonUp += magnifyIcon_MouseLeftButtonUp;
        }

        /// <summary>
        /// The magnifier opens and closes the written answer's solution picture, the question's
        /// C_{id}.jpg in the book's QuizVideo folder.
        /// </summary>
        private void magnifyIcon_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            // The panel counts as open only when Visible, so a Hidden or Collapsed panel leads to
            // opening.
            var open = acikucluCevap.Visibility != Visibility.Visible;
            // The picture is read once and kept; later toggles reuse the loaded Source.
            if (open && Solution.Source == null)
            {
                var file = CommonService.Paths.BaseBookDirectory + $"Book\\Video\\QuizVideo\\C_{QuestionId}.jpg";
                if (!File.Exists(file))
                {
                    // A missing file leaves the panel unchanged, because the return skips
                    // SavePageContent.
                    CommonService.ShowMessage("Çözüm bulunamadı.\n" + file, "", "DQ");
                    return;
                }
                Solution.Source = new BitmapImage(new Uri(file));
            }
            SavePageContent(open);
        }
        
        public void SavePageContent(bool isOpen)
        {
            // Hidden, not Collapsed, keeps the panel's layout space while it is closed.
            acikucluCevap.Visibility = isOpen ? Visibility.Visible : Visibility.Hidden;
        }
    }
}
