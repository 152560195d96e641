/*
 * Declares a window whose constructor fills in its content from the paired XAML markup.
 */
using Avalonia.Controls;
using Avalonia.Controls.Primitives;
using Avalonia.Input;
using Avalonia.Interactivity;
using Avalonia.Markup.Xaml;
using System.Runtime.CompilerServices;
using Avalonia.Data;

namespace AllaNia.Views.UserControls
{
    public class Calculator : Window
    {
        public Calculator()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Loads that markup into this instance through the Avalonia XAML loader.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
