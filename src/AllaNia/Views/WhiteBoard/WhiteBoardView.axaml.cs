/*
 * Avalonia user control whose content is loaded from its paired XAML when it is constructed.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;

namespace AllaNia.Views.WhiteBoard
{
    public class WhiteBoardView : UserControl
    {
        public WhiteBoardView()
        {
            InitializeComponent();
        }

        /// <summary>
        /// AvaloniaXamlLoader finds the XAML for this class and fills in this instance.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
