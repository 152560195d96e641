/*
 * One entry in a table of contents, showing a page number and a title, and styled as a main or a
 * sub entry. Its texts are set on Loaded and the title is cleared on Unloaded. Because
 * ContentsText removes and re-adds these controls when paging, Loaded runs again each time the
 * entry is shown, and it restores the title from PageText.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace AllaNia.UserControls
{
    public partial class ContentsPageText : UserControl
    {
        public string PageText;
        public int PageNumber;

        public ContentsPageText(int pageNo, string pageText, bool isMain)
        {
            InitializeComponent();
            PageNumber = pageNo;
            PageText = pageText;
            // Exactly one of the two marker paths is visible. Collapsed ones take no layout space.
            pathMain.Visibility = isMain ? Visibility.Visible : Visibility.Collapsed;
            pathSub.Visibility = !isMain ? Visibility.Visible : Visibility.Collapsed;

            Loaded += contentsPageText__Loaded;
            Unloaded += contentsPageText_Unloaded;
        }

        private void contentsPageText_Unloaded(object sender, RoutedEventArgs e)
        {
            // Skips the assignment when the title is already null, for example after a second
            // Unload.
            if (txtUnitTitle.Text == null) return;
            txtUnitTitle.Text = null;
        }

        private void contentsPageText__Loaded(object sender, RoutedEventArgs e)
        {
            LoadPageNo();
            LoadContentsPageText();
        }

        private void LoadPageNo()
        {
            txtSayfaNo.Text = PageNumber.ToString();
        }

        private void LoadContentsPageText()
        {
            try
            {
                txtUnitTitle.Text = PageText;
            }
            catch (Exception)
            {
                txtUnitTitle.Text = null;
            }
        }
    }
}
