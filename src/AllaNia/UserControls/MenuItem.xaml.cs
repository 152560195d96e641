/*
 * A menu entry that displays the Text of its GapFillingType. It keeps that object in MenuData and
 * paints the background royal blue while the pointer is over it, then transparent again when the
 * pointer leaves.
 */
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using AllaNia.Core.Models;

namespace AllaNia.UserControls
{
    public partial class MenuItem : UserControl
    {
        /// <summary>
        /// Public so handlers can find out which option this entry represents.
        /// </summary>
        public GapFillingType MenuData;
        public MenuItem(GapFillingType menuInfo)
        {
            InitializeComponent();
            this.MenuData = menuInfo;
            this.MouseEnter += usrMenuItem_MouseEnter;
            this.MouseLeave += usrMenuItem_MouseLeave;
            this.txtMetin.Text = this.MenuData.Text; 
        }

        private void usrMenuItem_MouseLeave(object sender, MouseEventArgs e)
        {
            this.gridBackground.Background = new SolidColorBrush(Colors.Transparent);
        }

        private void usrMenuItem_MouseEnter(object sender, MouseEventArgs e)
        {
            this.gridBackground.Background = new SolidColorBrush(Colors.RoyalBlue);
        }
    }
}
