/*
 * Avalonia window whose content is built from its XAML markup during construction.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.Notes
{
    public partial class NotesWindow : Window
    {
        public NotesWindow()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Loads the XAML paired with this class into this instance.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
