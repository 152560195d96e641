/*
 * Hosts visuals defined entirely in its XAML; the constructor only loads that markup and adds no
 * behaviour.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace AllaNia.UserControls
{
    public partial class RightArrowShape : UserControl
    {
        public RightArrowShape()
        {
            InitializeComponent();
        }
    }
}
