/*
 * Modal prompt that collects one line of text under a caller-supplied title and returns it trimmed
 * through Text. An on-screen keyboard can be opened from the dialog.
 */
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;
using System;
using System.Windows;
using System.Windows.Input;

namespace AllaNia
{
    public partial class InputBox
    {
        private const uint WmSyscommand = 0x112;
        private const uint ScRestore = 0xF120;

        /// <summary>
        /// The getter trims, so typed text "  abc " is read as "abc"; the setter stores the value
        /// unchanged.
        /// </summary>
        public string Text { get => txtMetin.Text.Trim(); set => txtMetin.Text = value; }

        public InputBox(string title)
        {
            InitializeComponent();
            lblBaslik.Text = title;
            Activated += frmInputBox_Activated;
        }

        private void frmInputBox_Activated(object sender, EventArgs e)
        {
            txtMetin.Focus();
            // Runs on every activation, so the caret goes back into the box whenever the window
            // regains focus.
            AppSettingsModel.SetBg(brdBackground);
        }

        private void btnIptal_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
        }

        private void btnTamam_Click(object sender, RoutedEventArgs e)
        {
            // Blank or whitespace-only input keeps the dialog open; DialogResult becomes true only
            // when there is text.
            if (txtMetin.Text.Trim() == "")
            {
                return;
            }

            DialogResult = true;
        }

        private void mouseDown(object sender, MouseButtonEventArgs e)
        {
            // DragMove moves the borderless window with the mouse and requires the left button to
            // be held down.
            DragMove();
        }

        private void OpenScreenKeyboard()
        {
            ScreenKeyboardHelper.Open();
            // Focus returns to the text box after the keyboard opens so that keystrokes land
            // there.
            txtMetin.Focus();
        }

        private void btnKlavyeAc_Click(object sender, RoutedEventArgs e)
        {
            OpenScreenKeyboard();
        }
    }
}
