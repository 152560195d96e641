/*
 * Lists GapFillingType words as MenuItem children of stackKelimeler. Clicking one stores its
 * MenuData in SelectedWord and raises KelimeSecildi with it; Clear empties the list.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
/// <summary>
/// Interaction logic for MenuSubItem.xaml
/// </summary>
namespace AllaNia.UserControls
{
    public partial class MenuSubItem
    {
        /// <summary>
        /// Last word clicked; null if the sender was not a MenuItem.
        /// </summary>
        public GapFillingType SelectedWord;
        public event KelimeSecildiEventHandler KelimeSecildi;
        public MenuSubItem()
        {
            try
            {
                InitializeComponent();
            }
            catch (Exception exception)
            {
                CommonService.ShowMessage(exception.Message, "", "E328");
            }
        }

        public void Add(GapFillingType spaceTag)
        {
            var mnItem = new MenuItem(spaceTag);
            mnItem.MouseDown += mnItem_MouseDown;

            stackKelimeler.Children.Add(mnItem);
        }

        private void mnItem_MouseDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            var smnu = (sender as MenuItem);
            SelectedWord = smnu?.MenuData;
            KelimeSecildi?.Invoke(SelectedWord);
        }

        public void Clear()
        {
            // The null-conditional covers the case where InitializeComponent failed in the
            // constructor and stackKelimeler was never set.
            stackKelimeler?.Children.Clear();
        }
    }
}
