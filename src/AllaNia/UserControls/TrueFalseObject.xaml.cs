/*
 * Shows a true/false question text, stored in the constructor and applied on Loaded. Texts ending
 * in "jpg" are not put in the text block, and texts starting with "{F1" lose their first and last
 * four characters before display.
 */
using System.Windows;
using System.Windows.Controls;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Interaction logic for TrueFalseObject.xaml
    /// </summary>
    public partial class TrueFalseObject
    {

        string _trueFalseQuestion;

        public TrueFalseObject(string trueFalseQuestion)
        {
            InitializeComponent();
            _trueFalseQuestion = trueFalseQuestion;
            Loaded += usrDYNesne_Loaded;
        }

        private void usrDYNesne_Loaded(object sender, RoutedEventArgs e)
        {
            // A null question throws here.
            if (_trueFalseQuestion.EndsWith("jpg"))
            {
                return;
            }

            if (_trueFalseQuestion.StartsWith("{F1"))
            {
                // Keeps the middle: for a 12-character text, Substring(4, 4) keeps characters 4 to
                // 7. A text shorter than 8 characters makes Substring throw
                // ArgumentOutOfRangeException. The field is overwritten, so a later Loaded starts
                // from the shortened text.
                _trueFalseQuestion = _trueFalseQuestion.Substring(4, _trueFalseQuestion.Length - 8);
            }

            txtSoru.Text = _trueFalseQuestion;
        }
    }
}
