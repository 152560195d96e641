/*
 * Fills a text block with a question's subject, title and page once the control has loaded, after
 * the background is applied to the border.
 */
using System.Windows;
using System.Text;
using AllaNia.Core.Models;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Alıştırmada sınav alınan sorunun bilgisini içerir.
    /// </summary>
    public partial class QuestionInfo
    {        
        private readonly Question _questionData;
        public QuestionInfo(Question question)
        {
            InitializeComponent();
            _questionData = question;            
            this.Loaded += new System.Windows.RoutedEventHandler(usrSoruInfo_Loaded);
        }

        private void usrSoruInfo_Loaded(object sender, RoutedEventArgs e)
        {
            Core.Models.AppSettingsModel.SetBg(brdInfo);
            // A null question shows a fixed notice in place of the details.
            if (_questionData ==null)
            {
                txtInfo.Text = "Soru bilgisi bulunamadı!";
                return;
            }
            StringBuilder strBuilder = new StringBuilder();
            strBuilder.Append("Konu\t:\t" + _questionData.Subject);
            strBuilder.Append("\n\nBaşlık\t:\t" + _questionData.Title);            
            // Tabs line up the three labels, with a blank line between rows.
            strBuilder.Append(string.Format("\n\nSayfa \t:\t {0}", _questionData.Page));
            txtInfo.Text = strBuilder.ToString();
        }
    }
}
