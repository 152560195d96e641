/*
 * Shows the given answer text in a small control.
 */
using System.Windows.Controls;

namespace AllaNia.UserControls
{
    public partial class GapFillingAnswer : UserControl
    {
        public GapFillingAnswer(string answer)
        {
            InitializeComponent();
            txtAnswer.Text = answer;
        }
    }
}
