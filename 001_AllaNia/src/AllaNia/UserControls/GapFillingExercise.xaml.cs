using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace AllaNia.UserControls
{
    public partial class GapFillingExercise : UserControl
    {
        private bool _isOpen;

        public int QuestionNumber;
        public int QuestionId;
        public string TestId;
        public string Answer;
        public string PageNumber;

        public GapFillingExercise(string answer, int questionNo, string testId, int questionId, string pageNumber)
        {
            InitializeComponent();
            Answer = answer;
            QuestionNumber = questionNo;
            QuestionId = questionId;
            TestId = testId;
            PageNumber = pageNumber;
        }
    }
}
