/*
 * Modal dialog that asks which content to download for a book. The caller builds it with a
 * description and a local-document flag, shows it, and reads DownloadContent after it closes. A
 * true DialogResult leaves DownloadContent filled from the three selection controls, while a false
 * one nulls it. For non-local documents, the base-document option is forced on and locked the
 * first time the window activates.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using AllaNia.Core.Models;

namespace AllaNia
{
    /// <summary>
    /// Logic for AskContent.xaml
    /// </summary>
    public partial class AskContent : Window
    {
        /// <summary>
        /// Makes the activation setup run only once, since Activated fires each time the window
        /// regains focus.
        /// </summary>
        private bool _winActivated;
        private readonly bool _isLocalDoc;

        public DownloadContent DownloadContent = new DownloadContent();
        public AskContent(string kitapAciklama, bool isLocalDokuman)
        {
            InitializeComponent();
            _isLocalDoc = isLocalDokuman;
            Activated += frmIcerikSor_Activated;
            DownloadContent.IsLocalDocument = isLocalDokuman;
            txtKitapBilgisi.Text = kitapAciklama;
            AppSettingsModel.SetBg(brdZemin);
        }

        void frmIcerikSor_Activated(object sender, EventArgs e)
        {
            if (_winActivated)
                return;
            _winActivated = true;

            // Non-local documents require the base document, so it is selected and disabled, and
            // its label gets a suffix.
            if (!_isLocalDoc)
            {
                txtTemelDokAciklama.Text += " (Zorunlu)";
                checkTemelDokuman.IsSelected = true;
                checkTemelDokuman.IsEnabled = false;
                return;
            }
            checkTemelDokuman.IsEnabled = true;
        }

        void IptalMouseDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // Set to null so callers can tell a cancellation apart from a confirmed choice.
            DownloadContent = null;
            DialogResult = false;
        }

        void ButonEnter(object sender, System.Windows.Input.MouseEventArgs e)
        {
            Border brd = (Border)sender;
            brd.Background = new SolidColorBrush(System.Windows.Media.Color.FromRgb(143, 143, 143));
        }

        void ButonLeave(object sender, System.Windows.Input.MouseEventArgs e)
        {
            Border brd = (Border)sender;
            brd.Background = new SolidColorBrush(System.Windows.Media.Color.FromRgb(89, 89, 89));
        }

        void DevamMouseDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            DownloadContent.DownloadVideos = checkIcerikVideo.IsSelected;
            DownloadContent.DownloadLectureVideos = checkKonuVideo.IsSelected;
            DownloadContent.DownloadBaseDocument = checkTemelDokuman.IsSelected;
            DialogResult = true;
        }
    }
}
