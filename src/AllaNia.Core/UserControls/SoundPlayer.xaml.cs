/*
 * Plays one media file from a URI inside a WPF control, with play/pause/stop buttons, a seek bar,
 * elapsed and total time, a volume control and optional subtitles. Loading sets the source in
 * manual mode and starts playback. MediaOpened then records the length, and a 200 ms timer redraws
 * the bar, refreshes subtitles and stops at the clip end. When StartEndPosition holds a timecode
 * line, positions and lengths are measured from the clip start. Every state change goes through
 * ChangePlayerStatus, which keeps the icon, stop button, media and timer in step, and closing
 * raises SoundPlayerClosedEventHandler.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System.Windows.Threading;
using AllaNia.Core.SubtitleParser;

namespace AllaNia.Core.UserControls
{
    /// <summary>
    /// Interaction logic for SoundPlayer.xaml
    /// </summary>
    public partial class SoundPlayer : UserControl
    {
        /// <summary>
        /// Ticks every 200 ms while playing and drives the seek bar, the subtitles and the stop at
        /// the clip end.
        /// </summary>
        private readonly DispatcherTimer _timer = new DispatcherTimer();
        /// <summary>
        /// Whole seconds: the full duration, or the clip length when a range is set. Bar width and
        /// seeking both divide by it.
        /// </summary>
        private int _soundLength;
        /// <summary>
        /// Set only when MediaOpened reports a duration. Until then the timer does nothing and the
        /// bar width stays 0.
        /// </summary>
        private bool _hasLenght;
        /// <summary>
        /// ChangePlayerStatus compares against this before acting and writes it only at its end.
        /// </summary>
        private MediaStatus _status;
        /// <summary>
        /// Handed to VolumeControl on load, on its 0 to 1 scale.
        /// </summary>
        private double _volume = 0.7;
        private readonly string _uri;
        private SubtitleControl _subtitleControl;
        /// <summary>
        /// Clip bounds in milliseconds, filled by TryParseTimecodeLine in soundPlayer_Loaded.
        /// </summary>
        private int _mediaStartPosition;
        private int _mediaEndPosition;
        /// <summary>
        /// Parsed only in the Loaded handler, so it must be set before the control loads to take
        /// effect.
        /// </summary>
        public string StartEndPosition;
        public event CloseObjectEventDelegate SoundPlayerClosedEventHandler;

        /// <summary>
        /// Playback does not start here. It begins in the Loaded handler, after the media element
        /// is part of the visual tree.
        /// </summary>
        public SoundPlayer(string mediaUri, bool showBottomOfPage)
        {
            try
            {
                InitializeComponent();
                _uri = mediaUri;

                if (showBottomOfPage)
                {
                    grdSoundPlayer.VerticalAlignment = VerticalAlignment.Bottom;
                    grdSoundPlayer.Margin = new Thickness(0, 0, 0, 10);
                }
                Loaded += soundPlayer_Loaded;
                Unloaded += soundPlayer_Unloaded;
                _timer.Interval = TimeSpan.FromMilliseconds(200);
                _timer.Tick += _timer_Tick;
            }
            catch (Exception ex)
            {
                // Errors are shown in a message box rather than thrown, so the caller still
                // receives a control, possibly half set up.
                CommonService.ShowError("Sound cannot playing.\n" + ex.Message, "Hata", "SP", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// Returns at once when the status is unchanged. Because _status is stored only after the
        /// switch, the Play case still sees the previous status when it checks for Open.
        /// </summary>
        private void ChangePlayerStatus(MediaStatus newStatus)
        {
            if (_status == newStatus) return;
            switch (newStatus)
            {
                case MediaStatus.Play:
                    pathPlayPause.Data = pathPause.Data;
                    btnStop.Visibility = Visibility.Visible;
                    media.Play();
                    if (_status == MediaStatus.Open)
                    {
                        // Seeks to the clip start only when leaving Open. Resuming from Pause
                        // keeps the current position.
                        media.Position = new TimeSpan(0, 0, 0, 0, _mediaStartPosition);
                    }
                    _timer.Start();
                    break;
                case MediaStatus.Pause:
                    pathPlayPause.Data = pathPlay.Data;
                    btnStop.Visibility = Visibility.Visible;
                    media.Pause();
                    _timer.Stop();
                    break;
                case MediaStatus.Stop:
                    pathPlayPause.Data = pathPlay.Data;
                    btnStop.Visibility = Visibility.Collapsed;
                    media.Position = new TimeSpan(_mediaStartPosition);
                    media.Stop();
                    _timer.Stop();
                    break;
                default:
                    // Any other target acts only from Open, where it starts playback through the
                    // Play case. This outer call then stores the requested status.
                    if (_status != MediaStatus.Open) return;
                    ChangePlayerStatus(MediaStatus.Play);
                    break;
            }
            // Redraws even when pausing or stopping, so the bar and time match the new position.
            SetTimeAndSeekBar();
            _status = newStatus;
        }

        private void _timer_Tick(object sender, EventArgs e)
        {
            if (!_hasLenght) return;

            SetTimeAndSeekBar();
            if (_subtitleControl != null && _subtitleControl.IsSubTitleLoaded)
            {
                _subtitleControl.ShowSubtile();
            }

            // Compares the absolute position with the clip end. For example, with an end of 12000
            // ms, playback stops once the position reaches 12 s.
            if (!string.IsNullOrEmpty(StartEndPosition) && media?.Position.TotalMilliseconds >= _mediaEndPosition)
            {
                ChangePlayerStatus(MediaStatus.Stop);
            }
        }

        private void SetTimeAndSeekBar()
        {
            // Elapsed seconds relative to the clip. For example, a position of 7.8 s and a start
            // of 5000 ms give (int)7.8 − 5 = 2. Before the clip start this turns negative, which
            // the next line clamps to 0.
            double currenPosition = string.IsNullOrEmpty(StartEndPosition) ? media.Position.TotalSeconds : (int)media.Position.TotalSeconds - _mediaStartPosition / 1000;
            currenPosition = currenPosition < 0 ? 0 : currenPosition;
            brdTimeValue.Width = GetBarLength(currenPosition);
            txtCurrentPosition.Text = CommonHelper.ToTimeSpanString((int)currenPosition);
        }

        private void LoadSubtitle()
        {
            // The constructor looks for subtitles at once. The control is attached only if they
            // loaded.
            var subtitleControl = new SubtitleControl(media);
            if (subtitleControl.IsSubTitleLoaded)
            {
                brdSubtitle.Child = subtitleControl;
                btnSubtitle.Visibility = Visibility.Visible;
                _subtitleControl = subtitleControl;
            }
            else
            {
                btnSubtitle.Visibility = Visibility.Collapsed;
            }

        }

        private void soundPlayer_Unloaded(object sender, RoutedEventArgs e)
        {
            _timer.Stop();
            media.Source = null;
        }

        private double GetBarLength(double currentPosition)
        {
            // Scales the frame width by the elapsed share. For example, width 300 at 15 of 60 s
            // gives 75. Stays 0 until a length is known.
            return _hasLenght ? scrollCerceve.ActualWidth * currentPosition / _soundLength : 0;
        }

        private void soundPlayer_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                AppSettingsModel.SetBg(brdSes);

                // Manual LoadedBehavior is set so that the Play, Pause and Stop calls in
                // ChangePlayerStatus control playback.
                media.Source = new Uri(_uri);
                media.MediaOpened += media_MediaOpened;
                media.MediaEnded += media_MediaEnded;
                media.LoadedBehavior = MediaState.Manual;
                ChangePlayerStatus(MediaStatus.Play);
                if (_status == MediaStatus.Play) _timer.Start();

                // Only a successfully parsed range moves playback to the clip start.
                if (!string.IsNullOrEmpty(StartEndPosition) && CommonHelper.TryParseTimecodeLine(StartEndPosition, out _mediaStartPosition, out _mediaEndPosition))
                {
                    media.Position = new TimeSpan(0, 0, 0, 0, _mediaStartPosition);
                    media.LoadedBehavior = MediaState.Manual;
                }

                // Subtitles load after the source is set, because SubtitleControl reads
                // media.Source.LocalPath.
                LoadVolumeControl();
                LoadSubtitle();
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "SP", MessageBoxButton.OK, MessageBoxImage.Exclamation);
                // Any failure during loading leaves the player in Stop.
                ChangePlayerStatus(MediaStatus.Stop);
            }
        }

        private void media_MediaEnded(object sender, RoutedEventArgs e)
        {
            ChangePlayerStatus(MediaStatus.Stop);
        }

        private void media_MediaOpened(object sender, RoutedEventArgs e)
        {
            // Without a duration, the time display and seek bar are hidden and the timer is
            // disabled, so playback runs with no progress shown.
            if (media.NaturalDuration.HasTimeSpan)
            {
                _hasLenght = true;
                // Clip length example: start 5000 and end 12000 give (12000 − 5000) / 1000 = 7 s.
                _soundLength = string.IsNullOrEmpty(StartEndPosition) ? (int)media.NaturalDuration.TimeSpan.TotalSeconds : (_mediaEndPosition - _mediaStartPosition) / 1000;
                brdTimeValue.Width = 0;
                txtDuration.Text = CommonHelper.ToTimeSpanString(_soundLength);
            }
            else
            {
                stackSureGostergesi.Visibility = Visibility.Collapsed;
                scrollCerceve.Visibility = Visibility.Hidden;

                _hasLenght = false;
                _timer.Stop();
                _timer.IsEnabled = false;
            }
        }

        private void seekBar_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // The click X position is measured relative to the bar frame.
            GoToSelectedPosition(e.GetPosition(scrollCerceve).X);
        }

        private void GoToSelectedPosition(double scrollPosition)
        {
            // Maps the click share onto the length. For example, 150 of 300 pixels with 60 s gives
            // 30 s. With a 7 s clip starting at 5000 ms it gives 5 + (int)3.5 = 8 s.
            media.Position = string.IsNullOrEmpty(StartEndPosition)
                      ? new TimeSpan(0, 0, 0, (int)(_soundLength * (scrollPosition / scrollCerceve.ActualWidth)))
                      : new TimeSpan(0, 0, 0, _mediaStartPosition / 1000 + (int)(_soundLength * (scrollPosition / scrollCerceve.ActualWidth)));
        }

        private void btnPlayPause_Click(object sender, RoutedEventArgs e)
        {
            // From Play this pauses, from Pause it resumes, and from Open it starts. Any other
            // status leaves the player unchanged.
            switch (_status)
            {
                case MediaStatus.Play:
                    ChangePlayerStatus(MediaStatus.Pause);
                    break;
                case MediaStatus.Pause:
                    ChangePlayerStatus(MediaStatus.Play);
                    break;
                default:
                    if (_status == MediaStatus.Open)
                    {
                        ChangePlayerStatus(MediaStatus.Play);
                    }
                    break;
            }
        }

        private void btnStop_Click(object sender, RoutedEventArgs e)
        {
            ChangePlayerStatus(MediaStatus.Stop);
        }

        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            // Clears the source before raising the event, and passes this control so the
            // subscriber knows which player closed.
            media.Source = null;
            SoundPlayerClosedEventHandler?.Invoke(this);
        }

        private void btnSubtitle_Click(object sender, RoutedEventArgs e)
        {
            // Toggles the subtitle panel. The icon turns white when the panel is shown and gray
            // when it is hidden.
            if (brdSubtitle.Visibility == Visibility.Collapsed)
            {
                brdSubtitle.Visibility = Visibility.Visible;
                pathSubtitle.Fill = Brushes.White;
            }
            else
            {
                brdSubtitle.Visibility = Visibility.Collapsed;
                pathSubtitle.Fill = Brushes.Gray;
            }
        }

        private void LoadVolumeControl()
        {
            // Binds a new VolumeControl to the same media element with a 0 to 1 range.
            var volumeControl = new VolumeControl(media, 0, 1)
            {
                VerticalAlignment = VerticalAlignment.Center,
                HorizontalAlignment = HorizontalAlignment.Left
            };
            volumeControl.SetVolume(_volume);
            brdVolumeControl.Child = volumeControl;
        }
    }
}
