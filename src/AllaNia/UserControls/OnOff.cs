/*
 * A toggle: each click flips IsSelected, if the local IsEnabled flag allows it. The frame is
 * repainted as a green or grey-to-black vertical gradient, and SelectionChangedEventHandler is
 * raised with the new value.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using AllaNia.Core.Events;

namespace AllaNia.UserControls
{
    public partial class OnOff
    {
        public event MethodWithDataDelegate SelectionChangedEventHandler;
        private bool _isSelected;
        public OnOff()
        {
            InitializeComponent();
            MouseDown += usrOnOff_MouseDown;
        }

        /// <summary>
        /// Setting this from code repaints the frame but ignores IsEnabled and raises no event.
        /// </summary>
        public bool IsSelected
        {
            get => _isSelected;
            set
            {
                _isSelected = value;
                brdCerceve.Background = (IsSelected == true)
                    ? new LinearGradientBrush(Color.FromRgb(31, 174, 16), Color.FromRgb(8, 73, 1), 90)
                    : new LinearGradientBrush(Color.FromRgb(108, 108, 108), Colors.Black, 90);
            }
        }

        /// <summary>
        /// Only gates the click toggle in usrOnOff_MouseDown.
        /// </summary>
        public bool IsEnabled { get; set; } = true;

        private void usrOnOff_MouseDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (IsEnabled == false)
                return;
            IsSelected = !IsSelected;
            // Passes the new state, with null as the second argument.
            SelectionChangedEventHandler?.Invoke(_isSelected, null);
        }
    }
}
