/*
 * Displays one numbered answer in a bordered box and colours it by state. Answer sets the text,
 * and IsHint turns the border and text green. SetStatus stores the result and sets the background,
 * border and text colours for it.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using AllaNia.Core.Enums;
using AllaNia.Core.Models;

namespace AllaNia.UserControls
{
    public partial class OpenEndAnswer : UserControl
    {
        private string _answer;
        public AnswerResult Status;

        public string Answer
        {
            get => _answer;
            set
            {
                _answer = value;
                txtCevap.Text = _answer;
            }
        }

        /// <summary>
        /// Write-only; false is ignored. Once true, the green stays until SetStatus sets new border
        /// and text colours.
        /// </summary>
        public bool IsHint
        {
            set
            {
                if (!value) return;
                brdTextCevap.BorderBrush = new SolidColorBrush(Color.FromRgb(111, 177, 44));
                txtCevap.Foreground = new SolidColorBrush(Color.FromRgb(111, 177, 44));
            }
        }


        public OpenEndAnswer(Question question)
        {
            InitializeComponent();
            // The label shows the literal prefix followed by the question's number.
            txtQuestionNo.Text = string.Format("Cevap {0}", question.QuestionNo);
        }

        public void SetStatus(AnswerResult sonuc)
        {
            // Stored before the switch, so a value the switch does not list still updates Status
            // while the colours stay as they were.
            Status = sonuc;
            switch (sonuc)
            {
                case AnswerResult.True:
                    brdTextCevap.Background =
                        new SolidColorBrush(Color.FromRgb(111, 177, 44));
                    brdTextCevap.BorderBrush =
                        new SolidColorBrush(Colors.Black);
                    txtCevap.Foreground =
                        new SolidColorBrush(Colors.Black);
                    break;
                case AnswerResult.False:
                    brdTextCevap.Background =
                        new SolidColorBrush(Color.FromRgb(244, 44, 44));
                    brdTextCevap.BorderBrush =
                        new SolidColorBrush(Colors.Black);
                    txtCevap.Foreground =
                        new SolidColorBrush(Colors.Black);
                    break;
                // Empty and Null look the same: a transparent fill with grey border and text.
                case AnswerResult.Empty:
                case AnswerResult.Null:
                    brdTextCevap.Background =
                        new SolidColorBrush(Colors.Transparent);
                    brdTextCevap.BorderBrush =
                        new SolidColorBrush(Color.FromRgb(150, 150, 150));
                    txtCevap.Foreground =
                        new SolidColorBrush(Color.FromRgb(150, 150, 150));
                    break;
            }
        }
    }
}
