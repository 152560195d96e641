/*
 * Shows one answer choice of a true/false question and colors it according to the answer result.
 */
using System.Windows.Controls;
using System.Windows.Media;
using AllaNia.Core.Enums;

namespace AllaNia.UserControls
{
    public partial class TrueFalseOptions : UserControl
    {
        #region Definitions
        /// <summary>
        /// Holds the answer text given to the constructor, the same string shown in txtCevap.
        /// </summary>
        public string Answer;
        /// <summary>
        /// Holds the last value passed to SetStatus, and keeps the enum default until that is first
        /// called.
        /// </summary>
        public AnswerResult Status;
        #endregion

        #region Constructors
        public TrueFalseOptions(string cvp)
        {
            InitializeComponent();
            txtCevap.Text = cvp;
            Answer = cvp;
        }
        #endregion

        #region Events
        #endregion

        #region Methods
        /// <summary>
        /// Stores the result before recoloring. True gets a green fill and False a red fill, both
        /// with a black border and black text. Empty gets a transparent fill with a grey border and
        /// grey text. Null only records the status and leaves the colors as they were.
        /// </summary>
        public void SetStatus(AnswerResult sonuc)
        {
            this.Status = sonuc;
            switch (sonuc)
            {
                case AnswerResult.True:
                    brdSecenek.Background = new SolidColorBrush(Color.FromRgb(111, 177,
                       44));
                    brdSecenek.BorderBrush = new SolidColorBrush(Colors.Black);
                    txtCevap.Foreground = new SolidColorBrush(Colors.Black);
                    break;
                case AnswerResult.False:
                    brdSecenek.Background = new SolidColorBrush(Color.FromRgb(244,
                       44,
                       44));
                    brdSecenek.BorderBrush = new SolidColorBrush(Colors.Black);
                    txtCevap.Foreground = new SolidColorBrush(Colors.Black);
                    break;
                case AnswerResult.Empty:
                    brdSecenek.Background = new SolidColorBrush(Colors.Transparent);
                    brdSecenek.BorderBrush = new SolidColorBrush(Color.FromRgb(150,
                           150,
                        150));
                    txtCevap.Foreground = new SolidColorBrush(Color.FromRgb(150,
                        150,
                        150));
                    break;
                case AnswerResult.Null:
                    break;
                // Any other value also leaves the colors unchanged, though Status has already been
                // updated.
                default:
                    return;
            }
        }
        #endregion
    }
}
