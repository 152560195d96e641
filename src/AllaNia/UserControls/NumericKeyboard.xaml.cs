/*
 * An on-screen numeric pad that builds a page number digit by digit and raises PageNoEntered with
 * the parsed value. Each key's Tag holds either a digit or "Delete". The buffer _valueString is
 * kept separate from the display, which starts by showing the current page.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using AllaNia.Core.Events;
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;
using AllaNia.Core.Services;


namespace AllaNia.UserControls
{
    public partial class NumericKeyboard
    {
        public int SelectedValue;
        /// <summary>
        /// Starts empty even though the display shows the current page, so the first key press
        /// replaces that number on screen.
        /// </summary>
        private string _valueString = "";
        public event PageNoEnteredEventHandler PageNoEntered;
        public NumericKeyboard(int pageNumberNow)
        {
            InitializeComponent();
            txtSayfaNo.Text = pageNumberNow.ToString();
            Loaded += usrKlavye_Loaded;

        }
        private void usrKlavye_Loaded(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SetBg(brdBackground);
        }
        /// <summary>
        /// Handles every key through its Tag. "Delete" drops the last character, and any other tag
        /// is appended only while the buffer holds fewer than 6 characters, so typing 1,2,3 shows
        /// "123".
        /// </summary>
        private void BtnClick(object sender, RoutedEventArgs e)
        {
            try
            {
                var selectedNumber = ((Button)sender).Tag.ToString();
                if (selectedNumber == "Delete")
                {
                    if (_valueString.Length <= 0)
                        return;
                    _valueString = _valueString.Substring(0, _valueString.Length - 1);
                    txtSayfaNo.Text = _valueString;
                }
                else
                {
                    if (_valueString.Length < 6)
                        _valueString += selectedNumber;
                    txtSayfaNo.Text = _valueString;
                }

            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "");
            }
        }

        /// <summary>
        /// Does nothing while the main window disables the keyboard, while an activity such as a
        /// flash card is showing, or while nothing has been typed. For example, a buffer of "12"
        /// raises PageNoEntered(12). A buffer that fails int.TryParse is cleared from both the
        /// buffer and the display, and then an exception is thrown.
        /// </summary>
        private void btnEnter_Click(object sender, RoutedEventArgs e)
        {
            if (MainWindow.KeyboardCanUsed == false)
                return;

            if (CommonService.ActivityIsShowing)
                return;

            if (_valueString == "")
                return;

            int pageNumberNow;
            if (!int.TryParse(_valueString, out pageNumberNow))
            {
                _valueString = "";
                txtSayfaNo.Text = "";
                throw new Exception("Girdiğiniz değer geçersiz!");
            }
            PageNoEntered?.Invoke(pageNumberNow);
        }

    }
}
