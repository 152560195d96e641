/*
 * Constructs the home page control by populating it from its markup.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using Avalonia.Media.Imaging;

namespace AllaNia.Views.Home
{
    public partial class HomePageView : UserControl
    {
        public HomePageView()
        {
            // Runs first so controls declared in markup exist before any code that uses them.
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
