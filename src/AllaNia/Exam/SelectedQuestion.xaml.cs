/*
 * Shows a thumbnail of a question already chosen for an exam, with its new number and two buttons.
 * On Loaded the question's "<id>.jpg" bytes are taken from the quiz image resources, passed
 * through CommonService.Encrypt and decoded. The same handler puts this control and the question
 * id into the buttons' Tags. Mouse enter and leave on the buttons recolour the shapes p1 and p2.
 */
using System;
using System.IO;
using System.Reflection;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using AllaNia.Exam.Models;

namespace AllaNia.Exam
{
    public partial class SelectedQuestion
    {
        public ExamQuestionInfo ExamQuestionInfo;
        private int _t;

        /// <summary>
        /// Setting the number also writes it into txtYeniSoruNo, so the shown text follows every
        /// assignment.
        /// </summary>
        public int NewQuestionNo
        {
            get => _t;
            set
            {
                _t = value;
                txtYeniSoruNo.Text = _t.ToString();
            }
        }

        public SelectedQuestion(ExamQuestionInfo soruInfo)
        {
            InitializeComponent();
            ExamQuestionInfo = soruInfo;
            Loaded += usrSecilmisSoru_Loaded;
        }

        private void usrSecilmisSoru_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                // The cancel button carries this whole control and the zoom button carries the
                // question id, so a handler that gets the button as sender can read either from
                // its Tag.
                btnSeciliSoruIptalEt.Tag = this;
                btnZoom.Tag = ExamQuestionInfo.QuestionId;
                var imageName = ExamQuestionInfo.QuestionId + ".jpg";
                var bytes =
                    new System.Resources.ResourceManager(Core.Services.CommonService.Resources.QuizImagesResource,
                        Assembly.GetExecutingAssembly()).GetObject(imageName) as byte[];
                // A missing resource throws here, the empty catch absorbs it, and the image stays
                // empty.
                if (bytes == null) throw new Exception("Soru resmi yok\n" + imageName);
                using (var ms = new MemoryStream(Core.Services.CommonService.Encrypt(bytes)))
                {
                    var bmpFrame = BitmapFrame.Create(ms, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    // Thumbnail is null when the file has no embedded thumbnail, so the full
                    // decoded frame is shown instead.
                    imgSoru.Source = bmpFrame.Thumbnail ?? bmpFrame;
                }
            }
            catch (Exception)
            {
            }
        }

        private void btnSeciliSoruIptalEt_ouseEnter(object sender, System.Windows.Input.MouseEventArgs e)
        {
            p1.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
        }

        private void btnSeciliSoruIptalEt_MouseLeave(object sender, System.Windows.Input.MouseEventArgs e)
        {
            p1.Fill = new SolidColorBrush(Colors.Black);
        }

        private void zoomEnter(object sender, System.Windows.Input.MouseEventArgs e)
        {
            p2.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
        }

        private void zoomLeave(object sender, System.Windows.Input.MouseEventArgs e)
        {
            p2.Fill = new SolidColorBrush(Colors.Black);
        }
    }
}
