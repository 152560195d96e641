/*
 * Shows one question in a solution view, holding its answer, number, ids and question type;
 * pressing the answer grid flips an open flag that shows or hides the image element.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using AllaNia.Core.Enums;

namespace AllaNia.UserControls
{
    public partial class SolutionUnitedQuestionIcon : UserControl
    {
        public delegate void OpenEndQuestionAnswerState(bool isOpen); private bool _isOpen = false;
        public int QuestionNumber;
        public event OpenEndQuestionAnswerState OpenEndAnswerState;
        public int QuestionId;
        public string TestId;
        public string Answer;
        QuestionType _questionType;

        public SolutionUnitedQuestionIcon(string answer, int questionNo, string testId, int questionId, QuestionType type)
        {
            InitializeComponent();
            Answer = answer;
            QuestionNumber = questionNo;
            QuestionId = questionId;
            _questionType = type;

            TestId = testId;

            // A general question with an empty answer has its answer grid hidden, so there is
            // nothing to press.
            if (type == QuestionType.General && answer == "")
                grdCevap.Visibility = Visibility.Hidden;

            grdCevap.MouseDown += grdCevap_MouseDown;
        }

        void grdCevap_MouseDown(object sender, MouseButtonEventArgs e)
        {
            SetStatus();
        }

        public void SetStatus()
        {
            // The flag starts false, so the first call shows the image and the next hides it
            // again.
            _isOpen = !_isOpen;
            if (_isOpen)
            {     
                imgSekil.Visibility = Visibility.Visible;
            }
            else
            {
                imgSekil.Visibility = Visibility.Hidden;
            }
        }
    }
}
