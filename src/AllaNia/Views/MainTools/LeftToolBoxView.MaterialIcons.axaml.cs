/*
 * User control whose content is built from its XAML markup during construction.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.MainTools
{
    public class LeftToolBoxView : UserControl
    {
        public LeftToolBoxView()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Builds this control's visual tree from the paired XAML.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
