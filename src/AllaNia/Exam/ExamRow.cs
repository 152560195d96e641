/*
 * Shows one exam as a row: assigning Exam copies its creation time, name, class and question count
 * into the row's text blocks.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using AllaNia.Exam.Models;

namespace AllaNia.Exam
{
    /// <summary>
    /// Interaction logic for ExamRow.xaml
    /// </summary>
    public partial class ExamRow : UserControl
    {
        private ExamClass _exam;
        public ExamClass Exam
        {
            get => _exam;
            set
            {
                _exam = value;
                // A null exam leaves the previously shown text in place, because the method
                // returns before any text block is written.
                if (_exam == null)
                    return;
                // DateTick is read as DateTime ticks and formatted with the current culture's
                // month name.
                txtOlusturmaTarihi.Text = new DateTime(_exam.DateTick).ToString("d MMMM yyyy, HH:mm");
                txtSinavAdi.Text = _exam.ExamName;
                txtSinif.Text = _exam.Class.ToUpper();
                txtSoruSayisi.Text = _exam.QuestionCount + "";
            }
        }
        public ExamRow()
        {
            InitializeComponent();
        }
    }
}
