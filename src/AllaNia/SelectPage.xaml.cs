/*
 * Modal chooser between two pages. Each border shows a label built from the localized page word
 * and a display number, while its Tag keeps the real page number handed back to the caller. After
 * the dialog closes, the caller reads SelectedPageNo and SeconPageSelected.
 */
using AllaNia.Core.Models;
using AllaNia.Core.Properties;
using AllaNia.Core.Services;
using System;
using System.Windows;
using System.Windows.Input;

namespace AllaNia
{
    public partial class SelectPage
    {
        /// <summary>
        /// Set only when the second border is clicked; it tells the caller which of the two pages
        /// was chosen.
        /// </summary>
        public bool SeconPageSelected = false;
        public int SelectedPageNo;

        public SelectPage(int page1, int page2, string displayPageNo1, string displayPageNo2)
        {
            try
            {
                InitializeComponent();
                txtSf1.Text = AllaNia.Core.Properties.Resources.allania_selectpage_page + " " + displayPageNo1;
                txtSf2.Text = AllaNia.Core.Properties.Resources.allania_selectpage_page + " " + displayPageNo2;
                // Tags hold the page numbers apart from the display strings, so a page can be
                // shown under a label that differs from its number.
                brd1.Tag = page1;
                brd2.Tag = page2;
                Loaded += frmSayfaSec_Loaded;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E381");
            }
        }

        private void frmSayfaSec_Loaded(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SetBg(brdBackground);
        }

        private void Brd1MouseDown(object sender, MouseButtonEventArgs e)
        {
            // The Tag is parsed back from its string form; with page1 12, clicking the first
            // border gives SelectedPageNo 12 and leaves SeconPageSelected false.
            SelectedPageNo = int.Parse(brd1.Tag.ToString());
            DialogResult = true;
        }

        private void Brd2MouseDown(object sender, MouseButtonEventArgs e)
        {
            SelectedPageNo = int.Parse(brd2.Tag.ToString());
            SeconPageSelected = true;
            DialogResult = true;
        }

        private void IptalMouseDown(object sender, MouseButtonEventArgs e)
        {
            // -1 marks cancellation alongside a false DialogResult.
            SelectedPageNo = -1;
            DialogResult = false;
        }
    }
}
