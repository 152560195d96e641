namespace AllaNia.UserControls {
    
    
    /// <summary>
    /// ActivityHeader
    /// </summary>
    public partial class ActivityHeader : System.Windows.Controls.UserControl {
        
        public ActivityHeader() {
            InitializeComponent();
        }
    }
}
