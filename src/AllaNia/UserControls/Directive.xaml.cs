/*
 * Shows the text passed to the constructor on a styled border and takes itself out of its parent
 * Border when clicked.
 */
using AllaNia.Core.Models;
using System.Windows.Controls;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Interaction logic for Directive.xaml
    /// </summary>
    public partial class Directive : UserControl
    {
        public Directive(string yonerge)
        {
            InitializeComponent();

            AppSettingsModel.SetBg(border);

            txtYonerge.Text = yonerge;

            MouseDown += usrDirective_MouseDown;
        }

        /// <summary>
        /// Requires the parent to be a Border; any other parent makes the cast throw
        /// InvalidCastException.
        /// </summary>
        private void usrDirective_MouseDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            ((Border)Parent).Child = null;
        }

    }
}
