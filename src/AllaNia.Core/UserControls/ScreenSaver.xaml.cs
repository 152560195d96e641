/*
 * A window that can be dragged with the left mouse button and closed from its close button, and
 * that is never left maximized.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AllaNia.Core.UserControls
{
    public partial class ScreenSaver
    {
        public ScreenSaver()
        {
            InitializeComponent();
            StateChanged += Window_StateChanged;
        }

        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void Window_StateChanged(object sender, System.EventArgs e)
        {
            // Any switch to maximized is undone at once by setting the state back to Normal.
            if (WindowState == WindowState.Maximized)
            {
                WindowState = WindowState.Normal;
            }
        }

        private void _MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Only a left-button press starts a drag, since DragMove requires the left button to
            // be down.
            if (e.ChangedButton == MouseButton.Left)
                DragMove();
        }
    }
}
