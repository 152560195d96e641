/*
 * Shows a read-only summary of one activity model. The constructor only stores the model and
 * defers the work to Loaded, where the background is applied and txtInfo is filled with labelled
 * blocks for subject, optional sub-subject, title and page. A null model shows a fixed message
 * instead.
 */
using AllaNia.Core.Models;
using System;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Interaction logic for ActivityInfo.xaml
    /// </summary>
    public partial class ActivityInfo : UserControl
    {
        private readonly ActivityModel _activityData;
        public ActivityInfo(ActivityModel question)
        {
            InitializeComponent();
            _activityData = question;
            Loaded += activityInfo_Loaded;
        }

        void activityInfo_Loaded(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SetBg(brdInfo);

            // Checked after the background is set, so even the error message appears on the styled
            // border.
            if (_activityData == null)
            {
                txtInfo.Text = "Activity bilgisi bulunamadı!";
                return;
            }

            StringBuilder infoBuilder = new StringBuilder();
            infoBuilder.Append("Konu:\n");
            infoBuilder.Append(_activityData.Subject + "\n\n");
            // The sub-subject block is added only when it is non-blank after trimming; a
            // whitespace-only value is skipped entirely.
            if (_activityData.SubSubject.Trim() != "")
            {
                infoBuilder.Append("Alt konu:\n");
                infoBuilder.Append(_activityData.SubSubject);
            }
            infoBuilder.Append("\n\nBaşlık:\n");
            infoBuilder.Append(_activityData.Title);
            infoBuilder.Append("\n\nSorunun kitaptaki yeri:\n");
            // A page value of 12 renders as "[ Sayfa 12 ]".
            infoBuilder.Append(string.Format("[ Sayfa {0} ]", _activityData.Page));

            txtInfo.Text = infoBuilder.ToString();
        }
    }
}
