/*
 * A transparent, clickable area for a sound item that raises ButtonClicked with itself on mouse
 * release and highlights itself while the pointer is over it.
 */
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using AllaNia.Core.Events;
using AllaNia.Core.Models;

namespace AllaNia.ActivityButtons
{
    /// <summary>
    /// Interaction logic for OnlySoundControl.xaml
    /// </summary>
    public partial class OnlySoundControl : UserControl
    {
        public ActivityDetail ActivityDetail;
        public event ActivityDetailButtonClickedEvetnHandler ButtonClicked;

        public OnlySoundControl(ActivityDetail activityDetail)
        {
            InitializeComponent();
            
            ActivityDetail = activityDetail;
            // Tag holds the item's start/end position for callers.
            Tag = activityDetail.StartEndPosition;

            MouseEnter += ShowHighlight;
            MouseLeave += HideHighlight;

            brdElement.Background = Brushes.Transparent;

            PreviewMouseUp += usrEleman_PreviewMouseUp;
        }

        void usrEleman_PreviewMouseUp(object sender, MouseButtonEventArgs e)
        {
            if (ButtonClicked != null) ButtonClicked(this);
        }

        private void ShowHighlight(object sender, MouseEventArgs e)
        {
            // Hover tints the border with the active button colour at 0.2 opacity and brings the
            // path element to full opacity; HideHighlight restores a transparent border and a path
            // at 0.8.
            brdElement.Background = AppSettingsModel.ActiveButtonColor;
            brdElement.Opacity = 0.2;
            pathElement.Opacity = 1;
        }

        private void HideHighlight(object sender, MouseEventArgs e)
        {
            brdElement.Background = Brushes.Transparent;
            brdElement.Opacity =1;;
            pathElement.Opacity = 0.8;
        }
       

    }
}
