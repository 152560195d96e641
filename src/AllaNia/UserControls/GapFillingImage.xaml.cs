/*
 * Code-behind for a control that only loads its markup.
 */
using System.Windows.Controls;
namespace AllaNia.UserControls
{
    public partial class GapFillingImage : UserControl
    {
        public GapFillingImage()
        {
            InitializeComponent();
        }
    }
}
