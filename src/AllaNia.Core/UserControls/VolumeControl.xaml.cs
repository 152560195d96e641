/*
 * Shows and sets a MediaElement's volume as a filled border (brdScroll) inside a track
 * (brdVolumeControl), driven by click, mouse wheel, plus/minus buttons or SetVolume. Each path
 * updates the public Volume field and then raises VolumeValueChanged. Its built-in subscriber
 * copies Volume to the media and picks the speaker icon. The mute button toggles the media's
 * IsMuted instead of changing Volume.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using AllaNia.Core.Events;

namespace AllaNia.Core.UserControls
{
    public partial class VolumeControl : UserControl
    {
        #region Events

        /// <summary>
        /// The constructor subscribes VolumeChanged, so each raise pushes Volume to the media;
        /// outside code may add more handlers.
        /// </summary>
        public event VoidMethodDelegate VolumeValueChanged;

        #endregion

        #region Defs

        /// <summary>
        /// Current level; the media receives it only when VolumeValueChanged is raised.
        /// </summary>
        public double Volume;
        private readonly double _min;
        private readonly double _max;
        private readonly MediaElement _media;

        #endregion

        #region Constructors

        public VolumeControl(MediaElement media, double minimum, double maximum)
        {
            InitializeComponent();
            _min = minimum;
            _max = maximum;

            _media = media;
            VolumeValueChanged += VolumeChanged;
        }

        #endregion

        #region Event Handler

        private void VolumeChanged()
        {
            _media.Volume = Volume;
            SetVolumeButton();
        }

        #endregion

        #region Methods
        private double GetWidthFromValue(double value)
        {
            // Scales value linearly into a fixed 40 px width: with min 0 and max 1, 0.7 gives 28
            // px.
            return 40.0 * ((value - _min) / (_max - _min));
        }

        private void SetWidthFromVolume()
        {
            // Width is (Volume - min) times the track width, e.g. 0.5 on an 80 px track gives 40
            // px.
            brdScroll.Width = Volume * brdVolumeControl.ActualWidth - _min * brdVolumeControl.ActualWidth;
        }

        public void SetVolume(double value)
        {
            brdScroll.Width = GetWidthFromValue(value);

            // Squares the corners once the bar nearly fills the track.
            if (brdScroll.Width >= brdVolumeControl.ActualWidth - 3)
            {
                brdScroll.CornerRadius = new CornerRadius(0, 0, 1, 1);
            }

            Volume = value;
            VolumeValueChanged?.Invoke();
        }

        #endregion

        #region Events Handler
        private void brdVloumeControl_MouseDown(object sender, MouseButtonEventArgs e)
        {
            e.Handled = true;

            var value = e.GetPosition(brdVolumeControl).X;

            // The click's x becomes the bar width, and x over the track width plus min becomes the
            // level: x 60 on an 80 px track gives 0.75 when min is 0.
            Volume = _min + value / brdVolumeControl.ActualWidth;
            brdScroll.Width = value;

            VolumeValueChanged?.Invoke();
        }
        public void brdVolumeControl_OnMouseWheel(object sender, MouseWheelEventArgs e)
        {
            // Each wheel notch moves the bar by 1 px whatever the size of Delta, held between 0
            // and about the track width; the level is then recomputed from the new width.
            if (e.Delta > 0)
            {
                brdScroll.Width = brdScroll.Width <= brdVolumeControl.ActualWidth ? brdScroll.Width + 1 : brdVolumeControl.ActualWidth;
            }
            else
            {
                brdScroll.Width = brdScroll.Width >= 1 ? brdScroll.Width - 1 : 0;
            }

            Volume = (_min + brdScroll.Width) / brdVolumeControl.ActualWidth;
            VolumeValueChanged?.Invoke();
        }

        private void SetVolumeButton()
        {
            // Mute takes priority; otherwise Volume ×100 picks the icon: under 1 null, under 20
            // low, 20 to 60 medium, above that high. E.g. 0.45 gives 45, the medium icon.
            var volume = Volume * 100;

            if (_media.IsMuted)
            {
                pathVolume.Data = pathMute.Data;
            }
            else if (Math.Abs(volume) < 1)
            {
                pathVolume.Data = pathVolumeNull.Data;
            }
            else if (Math.Abs(volume) < 20)
            {
                pathVolume.Data = pathVolumeLow.Data;
            }
            else if (Math.Abs(volume) >= 20 && Math.Abs(volume) <= 60)
            {
                pathVolume.Data = pathVolumeMedium.Data;
            }
            else
            {
                pathVolume.Data = pathVolumeHigh.Data;
            }
        }

        private void btnVolume_Click(object sender, RoutedEventArgs e)
        {
            // Muting leaves Volume untouched, so unmuting brings back the previous level.
            _media.IsMuted = !_media.IsMuted;
            SetVolumeButton();
        }

        private void btnVolumePlus_Click(object sender, RoutedEventArgs e)
        {
            // Steps by 0.1 and caps at 1, then resizes the bar from Volume before applying it.
            var uzunluk = Volume + 0.1;
            Volume = uzunluk > 1 ? 1 : uzunluk;
            SetWidthFromVolume();

            VolumeValueChanged?.Invoke();
        }

        private void btnVolumeMinus_Click(object sender, RoutedEventArgs e)
        {
            var uzunluk = Volume - 0.1;
            // Steps down by 0.1 and stops at 0, then resizes the bar the same way as the plus
            // button.
            Volume = uzunluk < 0 ? 0 : uzunluk;
            SetWidthFromVolume();

            VolumeValueChanged?.Invoke();
        }

        #endregion
    }
}
