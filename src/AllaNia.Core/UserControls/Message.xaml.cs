/*
 * A draggable message window that shows a message, an upper-cased title, an optional error code,
 * one of four button sets, and an icon chosen by a MessageBoxImage value. Loaded picks the visible
 * button panel and copies the matching icon geometry, and the first activation fills in the texts.
 * Callers read MessageResult after the window closes. It holds the clicked button's Tag, or
 * defaultResult if the window was closed without a button click.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using AllaNia.Core.Models;

namespace AllaNia.Core.UserControls
{
    public partial class Message
    {
        public MessageBoxResult MessageResult;

        /// <summary>
        /// This flag makes Message_Activated fill the texts only on the first activation, not each
        /// time the window regains focus.
        /// </summary>
        private bool _activated;
        private readonly string _message;
        private readonly string _title;
        private readonly string _errorCode;

        private readonly MessageBoxButton _buttonType;
        private readonly MessageBoxImage _icon;

        public Message(string message, string title, string errorCode, MessageBoxButton buttonType,
            MessageBoxImage icon, MessageBoxResult defaultResult)
        {
            InitializeComponent();

            _message = message;
            _title = title;
            _errorCode = errorCode;
            _buttonType = buttonType;
            _icon = icon;
            MessageResult = defaultResult;

            Loaded += Message_Loaded;
            Activated += Message_Activated;
        }

        private void Message_Loaded(object sender, RoutedEventArgs e)
        {
            brdMessage.SetBg();

            // A null or empty code hides the error code line.
            if (string.IsNullOrEmpty(_errorCode))
                txtErrorCode.Visibility = Visibility.Collapsed;

            switch (_buttonType)
            {
                case MessageBoxButton.OK:
                    ok.Visibility = Visibility.Visible;
                    break;
                case MessageBoxButton.OKCancel:
                    okCancel.Visibility = Visibility.Visible;
                    break;
                case MessageBoxButton.YesNoCancel:
                    yesNoCancel.Visibility = Visibility.Visible;
                    break;
                case MessageBoxButton.YesNo:
                    yesNo.Visibility = Visibility.Visible;
                    break;
                default:
                    // Any value outside the four defined button sets throws.
                    throw new ArgumentOutOfRangeException("_buttonType", _buttonType, null);
            }

            // Some MessageBoxImage names share these values. Error and Stop land on Hand, Warning
            // on Exclamation, and Information on Asterisk.
            switch (_icon)
            {
                case MessageBoxImage.None:
                    pathMessageIcon.Data = pathInfoIcon.Data;
                    break;
                case MessageBoxImage.Hand:
                    pathMessageIcon.Data = pathHandIcon.Data;
                    break;
                case MessageBoxImage.Question:
                    pathMessageIcon.Data = pathQuestionIcon.Data;
                    break;
                case MessageBoxImage.Exclamation:
                    pathMessageIcon.Data = pathExclamationIcon.Data;
                    break;
                case MessageBoxImage.Asterisk:
                    pathMessageIcon.Data = pathAsteriskIcon.Data;
                    break;
                default:
                    // Any other value, such as a cast integer, throws.
                    throw new ArgumentOutOfRangeException("_icon", _icon, null);
            }
        }

        private void Message_Activated(object sender, EventArgs e)
        {
            if (_activated)
                return;
            _activated = true;
            txtMessage.Text = _message;
            txtTitle.Text = _title.ToUpper();

            // Only the empty string returns here. Otherwise the message gets a larger top margin
            // to make room for the code line.
            if (_errorCode == "")
                return;
            txtMessage.Margin = new Thickness(15, 25, 15, 15);
            txtErrorCode.Text = _errorCode;
        }

        private void _MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (e.ChangedButton == MouseButton.Left)
                DragMove();
        }

        private void CloseButtonClick(object sender, RoutedEventArgs e)
        {
            // Each close button's Tag must hold a MessageBoxResult. That value becomes the result
            // before the window closes.
            MessageResult = (MessageBoxResult)((Button)sender).Tag;
            Close();
        }
    }
}
