/*
 * Shows a picture comparison: a question image and an answer image side by side, with a curtain
 * panel over the question image that the user sizes by dragging a divider. When the control loads,
 * ReadXml fills the activity fields from a JSON file under the book directory, and only on success
 * does LoadImages load both pictures and size every image element. The mouse handlers share the
 * _loaded and Moving flags. Pressing on the divider starts a drag, moving the mouse sets the
 * curtain height, and releasing the left button anywhere over the control ends the drag.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Input;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System.Windows.Media.Imaging;
using Newtonsoft.Json;

namespace AllaNia.UserControls;

/// <summary>
/// Karşılaştırma Etkinliği
/// </summary>
public partial class ComparisonActivity
{
    /// <summary>
    /// Set only after ReadXml succeeds, so the mouse handlers and LoadImages do nothing while the
    /// activity data is missing.
    /// </summary>
    private bool _loaded;
    private bool _moving;
    private readonly ActivitySource _element;
    /// <summary>
    /// Filled from the JSON Directive value. Like the image name, it is stored for the activity but
    /// not read again in this class.
    /// </summary>
    private string _activityDescriptionText = "";
    private string _activitySoundFile = "";
    private string _activityDescriptionImage = "";
    private string _activityQuestionFile = "";
    private string _activityAnswerFile = "";

    public ComparisonActivity(ActivitySource elemanTag)
    {
        InitializeComponent();
        _element = elemanTag;
        Loaded += usrKarsilastirma_Loaded;
        MouseLeftButtonUp += usrKarsilastirma_MouseLeftButtonUp;
        ayirac.MouseLeftButtonDown += ayirac_MouseLeftButtonDown;
        MouseMove += usrKarsilastirma_MouseMove;
    }

    /// <summary>
    /// Runs on every mouse move but does nothing unless the data has loaded and a drag started on
    /// the divider is in progress.
    /// </summary>
    private void usrKarsilastirma_MouseMove(object sender, MouseEventArgs e)
    {
        if (!_loaded || !Moving)
            return;

        var mousePosition = e.GetPosition(grdResimler);
        // The pointer Y, taken relative to grdResimler, is clamped to the question image height.
        // With an image 400 high, Y = -20 gives 0 and Y = 500 gives 400, so the curtain never
        // grows past the picture.
        var perdeHeight = Math.Min(Math.Max(mousePosition.Y, 0), imgsoru.ActualHeight);
        grdPerde.Height = perdeHeight;
        // The divider is pushed down by the same amount so it stays on the curtain's lower edge.
        ayirac.Margin = new Thickness(0,perdeHeight, 0, 0);

    }

    private void ayirac_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
    {
        Moving = true;
    }

    /// <summary>
    /// The release is handled on the whole control rather than on the divider, so a drag ends even
    /// when the pointer has left the divider.
    /// </summary>
    private void usrKarsilastirma_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
    {
        Moving = false;
    }

    /// <summary>
    /// Besides the flag, it shows the divider's line only while a drag is in progress and hides it
    /// otherwise.
    /// </summary>
    private bool Moving
    {
        get => _moving;
        set
        {
            _moving = value;
            if (_moving)
                ayirac.cizgi.Visibility = Visibility.Visible;
            else
                ayirac.cizgi.Visibility = Visibility.Hidden;

        }
    }

    private void usrKarsilastirma_Loaded(object sender, RoutedEventArgs e)
    {
        try
        {
            // If reading the JSON fails, the error has already been shown and the control stays
            // unloaded and inert.
            if (!ReadXml())
                return;
            _loaded = true;

            LoadImages();
        }
        catch (Exception ex)
        {
            CommonService.ShowMessage(ex.Message);
        }
    }

    private void LoadImages()
    {
        try
        {
            if (!_loaded)
                return;

            if (_activityQuestionFile == "")
                throw new Exception("Soru resmi dosyası eksik.");
            // LoadQuestionImage shows its own errors and returns normally, so a missing question
            // picture does not stop the answer picture from loading.
            LoadQuestionImage();

            if (_activityAnswerFile == "")
                throw new Exception("Cevap resmi dosyası eksik.");
            LoadAnswerImage();

            // An empty action at Background priority makes the dispatcher run pending
            // higher-priority work, such as layout, first, so ActualWidth and ActualHeight below
            // hold current values.
            Application.Current.Dispatcher.Invoke(System.Windows.Threading.DispatcherPriority.Background,
                 new Action(() => { }));

            // Each picture gets half of the width left after a 124-pixel allowance and the height
            // less 100. For example, 1024×768 gives 450×668.
            var weight = (ActualWidth - 124) / 2;
            var height = ActualHeight - 100;

            imgCevap.Width = weight;
            imgCevap.Height = height;
            imgsoru.Width = weight;
            imgsoru.Height = height;
            imgSoru0.Width = weight;
            imgSoru0.Height = height;
            myInk.Width = weight;
            myInk.Height = height;

            grdPerde.Width = weight;
            // The curtain starts collapsed so the whole question image is visible until the user
            // drags.
            grdPerde.Height = 0;

            _loaded = true;
        }
        catch (Exception ex)
        {
            CommonService.ShowMessage(ex.Message, "", "A300");
        }
    }

    private void LoadQuestionImage()
    {
        try
        {
            var soruResmi = CommonService.Paths.BaseBookDirectory + @"Book\Images\ActivityImages\" +
                            _activityQuestionFile;
            if (!File.Exists(soruResmi))
                throw new Exception("Soru resmi dosyası bulunamadı.\n" + soruResmi);
            using var fileStream = new FileStream(soruResmi, FileMode.Open, FileAccess.Read);
            // OnLoad reads the whole image while the stream is open, so disposing the stream at
            // the end of the using scope leaves the bitmap usable.
            imgsoru.Source = BitmapFrame.Create(fileStream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
            imgSoru0.Source = imgsoru.Source;
        }
        catch (Exception ex)
        {
            CommonService.ShowMessage(ex.Message, "", "A301");
        }
    }
    private void LoadAnswerImage()
    {
        try
        {
            var cevapResmi = CommonService.Paths.BaseBookDirectory + @"Book\Images\ActivityImages\" +
                            _activityAnswerFile;
            if (!File.Exists(cevapResmi))
                throw new Exception("Cevap resim dosyası bulunamadı.\n" + cevapResmi);
            using var fileStream = new FileStream(cevapResmi, FileMode.Open, FileAccess.Read);
            imgCevap.Source = BitmapFrame.Create(fileStream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
        }
        catch (Exception ex)
        {
            CommonService.ShowMessage(ex.Message, "", "A302");
        }

    }


    /// <summary>
    /// Reads the activity from ActivitiesBDR.json and returns false after showing the error. If the
    /// file deserializes to null, the member reads throw and end in that same path.
    /// </summary>
    private bool ReadXml()
    {
        try
        {
            var etkinlikJsonDosyasi = CommonService.Paths.BaseBookDirectory + @"Book\Data\ActivitiesBDR.json";
            if (!File.Exists(etkinlikJsonDosyasi))
                throw new Exception("Etkinlik xml dosyası eksik!\n" + etkinlikJsonDosyasi);

            var data1 = JsonConvert.DeserializeObject<AllaNia.UserControls.ComparisonActivity.ComparionsActivityModel>(
                System.IO.File.ReadAllText(etkinlikJsonDosyasi));
            _activityDescriptionImage = data1.Image;
            _activityDescriptionText = data1.Directive;
            _activityQuestionFile = data1.Question;
            _activityAnswerFile = data1.Answer;
            return true;
        }
        catch (Exception ex)
        {
            CommonService.ShowMessage(ex.Message, "", "E287");
            return false;
        }

    }

    public class ComparionsActivityModel
    {
        public int Id { get; set; }
        public string Image { get; set; }
        public string Sound { get; set; }
        public string Directive { get; set; }
        public string Question { get; set; }
        public string Answer { get; set; }
    }
}
