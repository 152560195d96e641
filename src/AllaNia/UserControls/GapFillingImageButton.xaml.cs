/*
 * Toggles an image between shown and hidden each time its grid gets a mouse or touch press.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace AllaNia.UserControls
{
    public partial class GapFillingImageButton : UserControl
    {
        /// <summary>
        /// Starts false, so the first press shows the image. Hidden keeps the image's layout space
        /// while it is closed.
        /// </summary>
        private bool _isOpen;

        public GapFillingImageButton(double width, double height)
        {
            InitializeComponent();
            imgSekil.Width = width;
            imgSekil.Height = height;
            grdCevap.MouseDown += grdCevap_MouseDown;
            // Touch and mouse share one handler through its EventArgs parameter.
            grdCevap.TouchDown += grdCevap_MouseDown;
        }

        private void grdCevap_MouseDown(object sender, EventArgs e)
        {
            SetStatus();
        }

        public void SetStatus()
        {
            _isOpen = !_isOpen;
            if (_isOpen)
            {
                imgSekil.Visibility = Visibility.Visible;
            }
            else
            {
                imgSekil.Visibility = Visibility.Hidden;
            }
        }
    }
}
