/*
 * Shows up to two page cards, for the current and next page held in
 * AppSettingsModel.CurrentAndNextPage, and reports the item id of a clicked card through
 * PageSelected. The tuple is read once in the constructor, so later changes to it do not update a
 * control that already exists.
 */
using System;
using System.Windows.Controls;
using AllaNia.Core.Events;
using System.Windows.Input;
using System.Windows;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using AllaNia.Core.Properties;

namespace AllaNia.UserControls
{
    public partial class SelectPageControl : UserControl
    {
        public bool SeconPageSelected = false;
        public int SelectedPageNo = 0;

        public PageNoEntered PageSelected;

        public SelectPageControl()
        {
            try
            {
                InitializeComponent();

                // A missing page hides its label, and its card's Tag is not assigned here, so a
                // click on that card returns early.
                if (AppSettingsModel.CurrentAndNextPage.Item1 != null)
                {
                    txtSf1.Text = AllaNia.Core.Properties.Resources.allania_selectpage_page + " " + AppSettingsModel.CurrentAndNextPage.Item1?.PageDisplayNo;
                    brd1.Tag = AppSettingsModel.CurrentAndNextPage.Item1?.ItemId;
                }
                else
                    txtSf1.Visibility = Visibility.Hidden;


                if (AppSettingsModel.CurrentAndNextPage.Item2 != null)
                {
                    txtSf2.Text = AllaNia.Core.Properties.Resources.allania_selectpage_page + " " + AppSettingsModel.CurrentAndNextPage.Item2?.PageDisplayNo;
                    brd2.Tag = AppSettingsModel.CurrentAndNextPage.Item2.ItemId;
                }
                else
                    txtSf2.Visibility = Visibility.Hidden;

                Loaded += frmSayfaSec_Loaded;

            }
            catch (Exception ex)
            {
                // A failure while filling the cards is shown to the user instead of being thrown,
                // and the control may be left only partly filled.
                CommonService.ShowMessage(ex.Message, "", "E381");
            }
        }

        private void frmSayfaSec_Loaded(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SetBg(brdBackground);

        }

        private void pageNo_Click(object sender, MouseButtonEventArgs e)
        {
            FrameworkElement card = (FrameworkElement)sender;

            if (card.Tag == null)
                return;

            // The card's Tag holds the page's item id, not its display number, so subscribers
            // receive the id.
            PageSelected?.Invoke(int.Parse(card.Tag.ToString()));
        }
    }
}
