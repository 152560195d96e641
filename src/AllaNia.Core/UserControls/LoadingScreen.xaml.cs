/*
 * Shows a loading view. Once the control has loaded, its text is set from the constructor's
 * message and CommonService.DoEvents is called.
 */
using System.Windows;
using AllaNia.Core.Services;

namespace AllaNia.Core.UserControls
{
    public partial class LoadingScreen
    {
        private readonly string _message;

        public LoadingScreen(string message = null)
        {
            InitializeComponent();
            _message = message;
            Loaded += LoadingScreen_Loaded;
        }

        /// <summary>
        /// This constructor leaves _message null, so the text is set to null on load.
        /// </summary>
        public LoadingScreen()
        {
            InitializeComponent();
            Loaded += LoadingScreen_Loaded;
        }

        private void LoadingScreen_Loaded(object sender, RoutedEventArgs e)
        {
            txtLoading.Text = _message;
            CommonService.DoEvents();
        }
    }
}
