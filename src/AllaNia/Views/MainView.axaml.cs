/*
 * Avalonia user control whose content comes from its paired XAML markup, loaded at construction.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Input;
using Avalonia.Interactivity;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views
{
    public class MainView : UserControl
    {
        public MainView()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Fills this instance from its XAML markup; the constructor runs this before the control
        /// is used.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
