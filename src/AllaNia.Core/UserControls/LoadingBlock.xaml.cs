/*
 * WPF user control whose code-behind only loads its XAML-defined layout.
 */
using System.Windows.Controls;

namespace AllaNia.Core.UserControls
{
    public partial class LoadingBlock : UserControl
    {
        #region Constructor

        public LoadingBlock()
        {
            InitializeComponent();
        }

        #endregion
    }
}
