/*
 * An answer choice whose text setter updates its label, with a write-only hint flag and recoloring
 * by answer result using the shared button colors from AppSettingsModel.
 */
using System.Windows.Controls;
using System.Windows.Media;
using AllaNia.Core.Enums;
using AllaNia.Core.Models;

namespace AllaNia.UserControls
{
    public partial class Option : UserControl
    {
        #region Definitions
        /// <summary>
        /// Holds the last result passed to SetStatus, which is stored before any colors change.
        /// </summary>
        public AnswerResult Status;
        private string _answer;
        #endregion

        #region Constructors
        public Option()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Setting Answer keeps _answer and the displayed text in step; set this property rather
        /// than txtCevap directly.
        /// </summary>
        public string Answer
        {
            get  => _answer;
            set
            {
                _answer = value;
                txtCevap.Text = _answer;
            }
        }

        /// <summary>
        /// This property is write-only. True gives the border and text the default button color.
        /// False does nothing, so it cannot undo an earlier true.
        /// </summary>
        public bool IsHint
        {
            set
            {
                if (!value) return;
                brdSecenek.BorderBrush = AppSettingsModel.DefaultButtonColor;
                txtCevap.Foreground = AppSettingsModel.DefaultButtonColor;
           }
        }
        #endregion

        #region Events
        #endregion

        #region Methods
        /// <summary>
        /// True and False fill the option green or red and give the border and text
        /// DisabledButtonColor. Empty clears the fill and restores DefaultButtonColor. Null only
        /// records the status.
        /// </summary>
        public void SetStatus(AnswerResult sonuc)
        {
            Status = sonuc;
            switch (sonuc)
            {
                case AnswerResult.True:
                    brdSecenek.Background = new SolidColorBrush(Color.FromRgb(111, 177,
                               44));
                    brdSecenek.BorderBrush = AppSettingsModel.DisabledButtonColor;
                    txtCevap.Foreground = AppSettingsModel.DisabledButtonColor;
                    break;
                case AnswerResult.False:
                    brdSecenek.Background = new SolidColorBrush(Color.FromRgb(244, 44,
                           44));
                    brdSecenek.BorderBrush = AppSettingsModel.DisabledButtonColor;
                    txtCevap.Foreground = AppSettingsModel.DisabledButtonColor;
                    break;
                case AnswerResult.Empty:
                    brdSecenek.Background = new SolidColorBrush(Colors.Transparent);
                    brdSecenek.BorderBrush = AppSettingsModel.DefaultButtonColor;
                    txtCevap.Foreground = AppSettingsModel.DefaultButtonColor;
                    break;
                case AnswerResult.Null:
                    break;
                default:
                    // Any other value leaves the colors unchanged, although Status has already
                    // been stored.
                    return;
            }
        }
        #endregion
    }
}
