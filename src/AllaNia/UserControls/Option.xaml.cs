/*
 * An answer choice whose text comes from Answer and whose colours follow the result given to
 * SetStatus. A true result gives a green fill and a false result a red one, while empty or null
 * gives a transparent fill with the default colour. IsHint only ever applies the default colour;
 * setting it to false does nothing, so it cannot undo a hint.
 */
using System.Windows.Controls;
using System.Windows.Media;
using AllaNia.Core.Enums;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class Option
    {
        /// <summary>
        /// This holds the last result passed to SetStatus. It is stored before the colours change.
        /// </summary>
        public AnswerResult Status;

        public bool IsHint
        {
            set
            {
                if (value == false) return;
                brdSecenek.BorderBrush = AppSettingsModel.DefaultButtonColor;
                txtCevap.Foreground = AppSettingsModel.DefaultButtonColor;
            }
        }

        public string Answer
        {
            get => _answer;
            set
            {
                _answer = value;
                // The setter keeps the field and the text block in step, and the getter returns
                // the stored value.
                txtCevap.Text = _answer;
            }
        }

        private string _answer;

        public Option()
        {
            InitializeComponent();
        }

        public void SetStatus(AnswerResult sonuc)
        {
            Status = sonuc;
            switch (sonuc)
            {
                case AnswerResult.True:
                    brdSecenek.Background = new SolidColorBrush(Color.FromRgb(0x6F, 0xB1, 0x2C));
                    // Marked answers, whether true or false, use the disabled colour for both
                    // border and text.
                    brdSecenek.BorderBrush = AppSettingsModel.DisabledButtonColor;
                    txtCevap.Foreground = AppSettingsModel.DisabledButtonColor;
                    break;
                case AnswerResult.False:
                    brdSecenek.Background = new SolidColorBrush(Color.FromRgb(0xF4, 0x2C, 0x2C));
                    brdSecenek.BorderBrush = AppSettingsModel.DisabledButtonColor;
                    txtCevap.Foreground = AppSettingsModel.DisabledButtonColor;
                    break;
                case AnswerResult.Empty:
                case AnswerResult.Null:
                    brdSecenek.Background = new SolidColorBrush(Colors.Transparent);
                    brdSecenek.BorderBrush = AppSettingsModel.DefaultButtonColor;
                    txtCevap.Foreground = AppSettingsModel.DefaultButtonColor;
                    break;
            }
        }
    }
}
