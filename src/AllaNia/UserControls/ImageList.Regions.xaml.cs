/*
 * Pages through a Slide, showing each page as a SliderImage built from an image path, a sound
 * path, the current volume and the page message. The back and forward buttons wrap around at both
 * ends. Before each new page appears, the previous page's image is moved into the footer image. A
 * VolumeControl created on Loaded is toggled by the sound button and hidden by a mouse press on
 * the control. The chosen volume is kept in _ses so that every later page starts with it. The
 * close button raises SlideClosed.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using System.Windows.Threading;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using AllaNia.Core.UserControls;

namespace AllaNia.UserControls
{
    public partial class ImageList
    {
        public event CloseObjectEventDelegate SlideClosed;

        #region Definitions
        /// <summary>
        /// The constructor replaces this empty list with slideInfo.Pages itself, so both refer to
        /// the same list.
        /// </summary>
        private readonly List<SingleSlide> _slideList = new List<SingleSlide>();
        private int _slaytSayisi;
        private int _slaytNo;
        /// <summary>
        /// Starts at 0.5 to match the SetVolume(0.5) call in Loaded. Every new SliderImage is
        /// created with this value.
        /// </summary>
        private double _ses = 0.5;
        private bool _sesKontrolGoster;
        private readonly string _dosyaYolu;
        /// <summary>
        /// Built by plain string concatenation, so baseBookDirectory must end with a backslash for
        /// the subfolder to be joined correctly.
        /// </summary>
        private readonly string _slaytYolu;
        private VolumeControl _sesKontrol;
        private SliderImage _aktifSlaytControl;
        #endregion

        #region Constructor
        public ImageList(Slide slideInfo, string baseBookDirectory, string firstSlideId = "", string slideBaePath = "Book\\Images\\SlideImages\\", double toolMarginBottom = 0)
        {
            try
            {
                InitializeComponent();
                // Only a non-zero value overrides the tools margin; zero keeps the margin set in
                // XAML.
                if (Math.Abs(toolMarginBottom) > 0)
                {
                    grdTools.Margin = new Thickness() { Bottom = toolMarginBottom };
                }
                Loaded += usrResimDizisi_Loaded;
                MouseDown += usrResimDizisi_MouseDown;
                _dosyaYolu = baseBookDirectory;
                _slaytYolu = _dosyaYolu + slideBaePath;
                _slideList = slideInfo.Pages;
                _slaytSayisi = _slideList.Count;
                _slaytNo = 0;
                // If no page has this Id, FirstOrDefault gives null and IndexOf returns -1.
                // ShowSlide(-1) then fails inside its own try and reports E220.
                if (!string.IsNullOrEmpty(firstSlideId))
                    _slaytNo = _slideList.IndexOf(_slideList.FirstOrDefault(c => c.Id == firstSlideId));

                // This exception, like any other failure here, is caught below and shown as E219.
                // The constructor therefore returns without throwing and without showing a page.
                if (_slaytSayisi == 0)
                    throw new Exception("Bu slaytta gösterilecek sayfa yok!");
                ShowSlide(_slaytNo);

            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E219");
            }
        }

        /// <summary>
        /// A mouse press anywhere on the control closes the volume popup, but only while it is
        /// open.
        /// </summary>
        private void usrResimDizisi_MouseDown(object sender, MouseButtonEventArgs e)
        {
            if (!_sesKontrolGoster) return;
            _sesKontrol.Visibility = Visibility.Hidden;
            _sesKontrolGoster = false;
        }

        private void usrResimDizisi_Loaded(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SetBg(brdBackground);

            // The volume control is created on Loaded, not in the constructor, so it exists only
            // once the control has loaded.
            _sesKontrol = new VolumeControl(media, 0, 1)
            {
                VerticalAlignment = VerticalAlignment.Center,
                HorizontalAlignment = HorizontalAlignment.Center,
            };
            _sesKontrol.SetVolume(0.5);
            _sesKontrol.VolumeValueChanged += sesKontrol_SesValueChanged;
            _sesKontrol.Visibility = Visibility.Hidden;
            grdSes.Children.Add(_sesKontrol);
        }

        #endregion

        #region Methods
        /// <summary>
        /// _aktifSlaytControl is the page ShowSlide built last. The new volume applies to that page
        /// now and, through _ses, to later ones.
        /// </summary>
        private void sesKontrol_SesValueChanged()
        {
            _ses = _sesKontrol.Volume;
            _aktifSlaytControl.SetVolume(_ses);
        }
        private void ShowImageInFooter(string imgPath)
        {
            try
            {
                if (!File.Exists(imgPath)) return;
                using (var wc = new MemoryStream(File.ReadAllBytes(imgPath)))
                {
                    imgAltResim.Source = BitmapFrame.Create(wc, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    // Invoking an empty delegate at Background priority waits until queued
                    // higher-priority work has run, so the footer image is rendered before the
                    // next page is built.
                    Application.Current.Dispatcher.Invoke(DispatcherPriority.Background, new Action(delegate { }));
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
                // The counter is one-based: index 0 of 5 pages shows "1 / 5".
                txtSlaytNo.Text = (slaytIndeks + 1) + " / " + _slaytSayisi;
                var slaytPath = _slaytYolu + _slideList[slaytIndeks].Image;
                // A name with no extension tries ".png" first and falls back to ".jpg" if that
                // file is missing, so "p1" becomes "p1.png" and then "p1.jpg". Replace changes
                // every ".png" in the path, not only the end. A name that already has an extension
                // is used as given and not checked.
                if (!Path.HasExtension(slaytPath))
                {
                    slaytPath += ".png";
                    if (!File.Exists(slaytPath))
                    {
                        slaytPath = slaytPath.Replace(".png", ".jpg");
                    }
                }
                // The path is built even when Sound is empty; in that case the sound button is
                // simply collapsed.
                var sesPath = _dosyaYolu + "Book\\Sound\\" + _slideList[slaytIndeks].Sound;
                if (string.IsNullOrEmpty(_slideList[slaytIndeks].Sound))
                {
                    btnSes.Visibility = Visibility.Collapsed;
                }
                else
                {
                    btnSes.Visibility = Visibility.Visible;
                }

                // The outgoing page's image is moved to the footer. On the first call there is no
                // outgoing page, so the footer is not set.
                if (_aktifSlaytControl != null)
                {
                    ShowImageInFooter(_aktifSlaytControl.ImgPath);
                }

                //*****Slayttaki resim - mesaj - ses ***********
                var ucSlayt = new SliderImage(slaytPath, sesPath, _ses, _slideList[slaytIndeks].Message);
                _aktifSlaytControl = ucSlayt;
                brdUstResim.Child = ucSlayt;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E220");
            }
        }
        #endregion

        #region Events
        /// <summary>
        /// Moving back from the first page wraps to the last: with 5 pages, 0 goes to -1 and then
        /// to 4.
        /// </summary>
        private void btnGeri_Click(object sender, RoutedEventArgs e)
        {
            _slaytNo--;
            if (_slaytNo == -1)
                _slaytNo = _slaytSayisi - 1;
            ShowSlide(_slaytNo);
        }

        /// <summary>
        /// Moving forward from the last page wraps to index 0.
        /// </summary>
        private void btnIleri_Click(object sender, RoutedEventArgs e)
        {
            _slaytNo++;
            if (_slaytNo == _slaytSayisi)
                _slaytNo = 0;
            ShowSlide(_slaytNo);
        }

        private void btnKapat_Click(object sender, RoutedEventArgs e)
        {
            SlideClosed?.Invoke(this);
        }

        /// <summary>
        /// The sound button toggles the popup, and the shared flag keeps it consistent with the
        /// mouse-press handler.
        /// </summary>
        private void btnSes_Click(object sender, RoutedEventArgs e)
        {
            _sesKontrolGoster = !_sesKontrolGoster;
            _sesKontrol.Visibility = _sesKontrolGoster ? Visibility.Visible : Visibility.Hidden;
        }
        #endregion
    }
}
