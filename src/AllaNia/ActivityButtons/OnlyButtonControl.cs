/*
 * A plain clickable box over an activity item. A mouse release raises ButtonClicked with this
 * control, and the other methods change its background or border, or swap it for an info image
 * button.
 */
using AllaNia.Core.Events;
using AllaNia.Core.Extensions;
using AllaNia.Core.Models;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace AllaNia.ActivityButtons
{
    /// <summary>
    /// Interaction logic for OnlyButtonControl.xaml
    /// </summary>
    public partial class OnlyButtonControl : UserControl
    {
        public ActivityDetail ActivityDetail;
        public event ActivityDetailButtonClickedEvetnHandler ButtonClicked;

        public OnlyButtonControl(ActivityDetail activityDetail)
        {
            InitializeComponent();
            
            ActivityDetail = activityDetail;
            Tag = activityDetail.StartEndPosition;

            brdElement.BorderBrush = AppSettingsModel.ActiveButtonColor;
            brdElement.Background = Brushes.Transparent;

            PreviewMouseUp += usrEleman_PreviewMouseUp;
        }

        void usrEleman_PreviewMouseUp(object sender, MouseButtonEventArgs e)
        {
            if (ButtonClicked != null) ButtonClicked(this);
        }

        public void AddBg()
        {
            // Opacity 0.4 applies to the whole border, outline included, and RemoveBg leaves it at
            // 0.4.
            brdElement.Background = AppSettingsModel.SelectedColor.ToBrush();
            brdElement.Opacity = 0.4;
        }

        public void RemoveBg()
        {
            brdElement.Background = Brushes.Transparent;
        }

        public void RemoveBorder()
        {
            brdElement.BorderBrush = Brushes.Transparent;
        }

        public void AddInfoBg()
        {
           AppSettingsModel.SetBg(infoImageButton);
            infoImageButton.Visibility=Visibility.Visible;
            // The box is hidden rather than collapsed, so it keeps its layout space while the info
            // button shows.
            brdElement.Visibility = Visibility.Hidden;
        }
       
    }
}
