/*
 * A gap-filling question that holds its answer and identifying data, with a magnifier icon that
 * reveals the answer. The answer control is created on the first open. After that, each click only
 * animates the scale of the answer area between 0 and 1.
 */
using System.Windows;
using System;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Animation;

namespace AllaNia.UserControls
{
    public partial class GapFillingExercise : UserControl
    {
        private bool _isOpen;

        /// <summary>
        /// These fields identify the question for code that holds this control. This class itself
        /// only reads Answer.
        /// </summary>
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
            magnifyIcon.MouseLeftButtonUp += magnifyIcon_MouseLeftButtonUp;
        }

        /// <summary>
        /// The magnifier opens the gaps' answer, growing out of nothing, and closes it again.
        /// </summary>
        private void magnifyIcon_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            // The flag flips before the target scale is chosen, so the first click opens (scale 1)
            // and the next one closes (scale 0).
            _isOpen = !_isOpen;
            // The answer control is added only once. Closing keeps it and only shrinks it away.
            if (_isOpen && gapFillingGrid.Children.Count == 0)
                gapFillingGrid.Children.Add(new GapFillingAnswer(Answer));
            var animation = new DoubleAnimation(_isOpen ? 1 : 0, TimeSpan.FromMilliseconds(300));
            // One animation drives both axes, so the answer grows and shrinks evenly from the
            // transform's origin.
            ScaleImage1.BeginAnimation(ScaleTransform.ScaleXProperty, animation);
            ScaleImage1.BeginAnimation(ScaleTransform.ScaleYProperty, animation);
        }
    }
}
