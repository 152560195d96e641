/*
 * Code-behind for a control that only loads its markup.
 */
using System.Windows.Controls;

namespace AllaNia.UserControls
{
    public partial class AboutAndHelp : UserControl
    {
        public AboutAndHelp()
        {
            InitializeComponent();
        }
    }
}
