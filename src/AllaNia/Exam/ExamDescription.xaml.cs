/*
 * Window showing the exam description; pressing any mouse button on it closes the window.
 */
using System.Windows;
using System.Windows.Input;

namespace AllaNia.Exam
{
    /// <summary>
    /// Interaction logic for ExamDescription.xaml
    /// </summary>
    public partial class ExamDescription
    {
        public ExamDescription()
        {
            InitializeComponent();
            MouseDown += frmSinavAciklama_MouseDown;
        }

        private void frmSinavAciklama_MouseDown(object sender, MouseButtonEventArgs e)
        {
            Close();
        }
    }
}
