/*
 * Defines an Avalonia window whose content comes wholly from XAML markup, loaded during
 * construction.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Controls.ApplicationLifetimes;
using Avalonia.Interactivity;
using Avalonia.Markup.Xaml;
using Avalonia.Media.Imaging;
using Avalonia.Threading;

namespace AllaNia.Views.Notes
{
    public class NotesWindow : Window
    {
        public NotesWindow()
        {
            InitializeComponent();
        } 

        /// <summary>
        /// Loads the matching XAML onto this instance; without it the window stays empty.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
