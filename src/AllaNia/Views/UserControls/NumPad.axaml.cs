/**
* NumPad.cs
* 
* The codebehind of the NumPad component.
*/

using Avalonia;
using Avalonia.Controls;
using Avalonia.Controls.Converters;
using Avalonia.Interactivity;
using Avalonia.Media;
using Avalonia.Markup.Xaml;
using Avalonia.Styling;


namespace AllaNia.Views.UserControls
{
    public class NumPad : UserControl
    {

        public NumPad()
        {
            // Loading the markup here, in the constructor, creates the child controls before
            // anything can use them.
            InitializeComponent();
        }

        /// <summary>
        /// AvaloniaXamlLoader builds this control's content from its paired .axaml markup.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
