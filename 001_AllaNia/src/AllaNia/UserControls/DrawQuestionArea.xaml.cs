using System.Windows;
using System.Windows.Controls;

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
        public int QuestionNumber;
        public int QuestionId;
        public string TestId;
        public string Answer;
        public string PageNumber;
       
        /// <summary>
        /// Only stores the given values; the answer and numbering are not checked here.
        /// </summary>
        public DrawQuestionArea(string answer, int questionNo, string testId, int questionId, string pageNumber)
        {
            InitializeComponent();
            Answer = answer;
            QuestionNumber = questionNo;
            QuestionId = questionId;
            TestId = testId;
            PageNumber = pageNumber;
        }
        
        /// <summary>
        /// Hidden keeps the solution's space in the layout, so opening it does not move anything
        /// else.
        /// </summary>
        public void SavePageContent(bool isOpen)
        {
            acikucluCevap.Visibility = isOpen ? Visibility.Visible : Visibility.Hidden;
        }
    }
}
