/*
 * A user control whose content comes entirely from its paired XAML markup, loaded at construction.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.MainTools
{
    public class ChangePageView : UserControl
    {
        public ChangePageView()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Avalonia's loader finds the markup that matches this class and applies it.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
