using System.Windows.Controls;

namespace AllaNia.UserControls {
    /// <summary>
    /// Interaction logic for DownArrow.xaml
    /// </summary>
    public partial class DownArrow : UserControl {
        /// <summary>
        /// A plain arrow icon with no behaviour of its own.
        /// </summary>
        public DownArrow() {
            InitializeComponent();
        }
    }
}
