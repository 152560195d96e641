/*
 * A true/false answer box that shows its text from construction and recolours through SetStatus. A
 * true result gives a green fill and a false result a red one, both with black text and border.
 * Empty or null gives a transparent fill with grey.
 */
using System.Windows.Controls;
using System.Windows.Media;
using AllaNia.Core.Enums;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Interaction logic for TrueFalseOptions.xaml
    /// </summary>
    public partial class TrueFalseOptions
    {
        /// <summary>
        /// This keeps the text given to the constructor so that callers can compare it without
        /// reading the text block.
        /// </summary>
        public string Answer;
        public AnswerResult Status;
        public TrueFalseOptions(string cvp)
        {
            InitializeComponent();
            txtCevap.Text = cvp;
            Answer = cvp;
        }

        public void SetStatus(AnswerResult sonuc)
        {
            Status = sonuc;
            switch (sonuc)
            {
                case AnswerResult.True:
                    brdSecenek.Background = new SolidColorBrush(Color.FromRgb(0x6F, 0xB1, 0x2C));
                    brdSecenek.BorderBrush = new SolidColorBrush(Colors.Black);
                    txtCevap.Foreground = new SolidColorBrush(Colors.Black);
                    break;
                case AnswerResult.False:
                    brdSecenek.Background = new SolidColorBrush(Color.FromRgb(0xF4, 0x2C, 0x2C));
                    brdSecenek.BorderBrush = new SolidColorBrush(Colors.Black);
                    txtCevap.Foreground = new SolidColorBrush(Colors.Black);
                    break;
                case AnswerResult.Empty:
                case AnswerResult.Null:
                    brdSecenek.Background = new SolidColorBrush(Colors.Transparent);
                    // Grey 0x96 is 150 in each channel, the same grey the page thumbnail badge
                    // uses when the mouse is not over it.
                    brdSecenek.BorderBrush = new SolidColorBrush(Color.FromRgb(0x96, 0x96, 0x96));
                    txtCevap.Foreground = new SolidColorBrush(Color.FromRgb(0x96, 0x96, 0x96));
                    break;
            }
        }
    }
}
