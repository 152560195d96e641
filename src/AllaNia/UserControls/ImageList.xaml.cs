/*
 * Steps through a Slide's pages one at a time and wraps around at both ends. Each ShowSlide call
 * builds a new SliderImage from the page's image path and sound path and puts it in the upper
 * border. Before that, it moves the previous slide's image into the footer picture. One
 * VolumeControl, created on Loaded, serves every slide: its value is kept in _volume, handed to
 * each new SliderImage, and pushed to the active one whenever it changes. The close button raises
 * SlideClosed so the owner can remove this control.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using System.Windows.Threading;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class ImageList
    {
        /// <summary>
        /// This is the number of pages, fixed at construction, and it drives both the "n / count"
        /// label and the wrap-around.
        /// </summary>
        private readonly int _slideCount;
        /// <summary>
        /// This is the zero-based index of the page currently shown.
        /// </summary>
        private int _slideNow;
        private bool _volumeControlVisible;
        private readonly string _bookDirectory;
        private readonly string _slidePath;
        private readonly List<SingleSlide> _slideList = new List<SingleSlide>();
        /// <summary>
        /// This holds the last chosen volume, starting at 0.5. It is passed to every new
        /// SliderImage so the volume carries over from slide to slide.
        /// </summary>
        private double _volume = 0.5;
        public event CloseObjectEventDelegate SlideClosed;

        private Core.UserControls.VolumeControl _volumeControl;
        private SliderImage _activeSlideControl;

        /// <summary>
        /// firstSlideId picks the starting page by its Id. The paths are joined by plain string
        /// concatenation, so baseBookDirectory needs its trailing separator. Errors are shown with
        /// code E219 instead of being thrown, so the control is still constructed.
        /// </summary>
        public ImageList(Slide slideInfo, string baseBookDirectory, string firstSlideId = "", string slideBaePath = @"Book\Images\SlideImages\", double toolMarginBottom = 0)
        {
            try
            {
                InitializeComponent();

                // A margin of 0 keeps the margin from XAML. Any nonzero value, negative ones
                // included, replaces it with a margin that has only a bottom.
                if (Math.Abs(toolMarginBottom) > 0)
                {
                    grdTools.Margin = new Thickness { Bottom = toolMarginBottom };
                }

                Loaded += usrResimDizisi_Loaded;
                MouseDown += usrResimDizisi_MouseDown;
                _bookDirectory = baseBookDirectory;
                _slidePath = _bookDirectory + slideBaePath;
                _slideList = slideInfo.Pages;
                _slideCount = _slideList.Count;
                _slideNow = 0;


                _slideNow = !string.IsNullOrEmpty(firstSlideId) ? _slideList.IndexOf(_slideList.FirstOrDefault(c => c.Id == firstSlideId)) : 0;
                // An empty page list raises an exception that the catch below reports, and nothing
                // is shown.
                if (_slideCount == 0)
                    throw new Exception("Bu slaytta gösterilecek sayfa yok!");

                ShowSlide(_slideNow);


            }
            catch (Exception hata)
            {
                CommonService.ShowMessage(hata.Message, "", "E219");
            }
        }

        private void usrResimDizisi_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // A click anywhere else on the control hides the volume popup if it is open.
            if (!_volumeControlVisible) return;

            _volumeControl.Visibility = Visibility.Hidden;
            _volumeControlVisible = false;
        }

        private void usrResimDizisi_Loaded(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SetBg(brdBackground);
            // The volume control, with a range of 0 to 1, is created only on Loaded. The volume
            // handler and the sound button therefore rely on Loaded having run.
            _volumeControl = new Core.UserControls.VolumeControl(media, 0, 1)
            {
                VerticalAlignment = VerticalAlignment.Center,
                HorizontalAlignment = HorizontalAlignment.Center,
            };
            _volumeControl.SetVolume(0.5);
            _volumeControl.VolumeValueChanged += sesKontrol_SesValueChanged;
            _volumeControl.Visibility = Visibility.Hidden;
            grdSes.Children.Add(_volumeControl);
        }

        private void sesKontrol_SesValueChanged()
        {
            _volume = _volumeControl.Volume;
            _activeSlideControl.SetVolume(_volume);
        }

        private void ShowImageInFooter(string imgPath)
        {
            try
            {
                if (!File.Exists(imgPath))
                    return;

                using (var mem = new MemoryStream(File.ReadAllBytes(imgPath)))
                {
                    imgAltResim.Source = BitmapFrame.Create(mem, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    // Invoking an empty action at Background priority waits until the dispatcher
                    // has handled higher-priority work such as rendering. This lets the footer
                    // image appear before the next slide is built.
                    Application.Current.Dispatcher.Invoke(DispatcherPriority.Background, new System.Action(() => { }));
                }
            }
            catch (Exception)
            {
                imgAltResim.Source = null;
            }
        }

        private void ShowSlide(int slaytIndeks)
        {
            try
            {
                txtSlaytNo.Text = (slaytIndeks + 1) + " / " + _slideCount;
                var path = _slidePath + _slideList[slaytIndeks].Image;

                // For an image name without an extension, .png is tried first and .jpg is used if
                // the png file is missing. For example, "p1" becomes "p1.png" or "p1.jpg".
                if (!Path.HasExtension(path))
                {
                    path = $"{path}.png";
                    if (!File.Exists(path))
                        path = path.Replace(".png", ".jpg");
                }

                // The sound path is built even when Sound is empty; in that case only the button
                // is hidden.
                var soundpath = _bookDirectory + $"Book\\Sound\\{_slideList[slaytIndeks].Sound}";
                
                if (string.IsNullOrEmpty(_slideList[slaytIndeks].Sound))
                {
                    btnSes.Visibility = Visibility.Collapsed;
                }
                else
                {
                    btnSes.Visibility = Visibility.Visible;
                }

                // On the first call there is no previous slide, so the footer stays empty. Later
                // calls show the slide being left.
                if (_activeSlideControl != null)
                    ShowImageInFooter(_activeSlideControl.ImgPath);

                var slideControl = new SliderImage(path, soundpath, _volume, _slideList[slaytIndeks].Message);
                _activeSlideControl = slideControl;

                brdUstResim.Child = slideControl;
            }
            catch (Exception hata)
            {
                CommonService.ShowMessage(hata.Message, "", "E220");
            }
        }

        #region events

        private void btnGeri_Click(object sender, RoutedEventArgs e)
        {
            // Going back from index 0 wraps to the last page. With 5 pages, 0 becomes -1 and then
            // 4.
            _slideNow--;
            if (_slideNow == -1)
                _slideNow = _slideCount - 1;

            ShowSlide(_slideNow);
        }

        private void btnIleri_Click(object sender, RoutedEventArgs e)
        {
            // Going forward past the last page wraps to the first. With 5 pages, 4 becomes 5 and
            // then 0.
            _slideNow++;
            if (_slideNow == _slideCount)
                _slideNow = 0;

            ShowSlide(_slideNow);
        }

        private void btnKapat_Click(object sender, RoutedEventArgs e)
        {
            SlideClosed?.Invoke(this);
        }

        private void btnSes_Click(object sender, RoutedEventArgs e)
        {
            // This toggles the popup. The MouseDown handler can also hide it, and this flag keeps
            // the two in step.
            _volumeControlVisible = !_volumeControlVisible;
            _volumeControl.Visibility = _volumeControlVisible ? Visibility.Visible : Visibility.Hidden;
        }

        #endregion
    }
}
