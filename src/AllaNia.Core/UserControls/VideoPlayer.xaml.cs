/*
 * Plays a file or URL in a manually controlled MediaElement, with a seek bar, play/pause, a
 * full-screen toggle, a volume control and optional subtitles. On Loaded it sets the source,
 * starts playback, builds the volume and subtitle child controls, and starts a 200 ms timer. Each
 * tick redraws the progress bar, the elapsed time and the current subtitle. MediaOpened records
 * the duration that the bar and seeking depend on, and hides the bar when no duration is known.
 * Ending playback or pressing close raises one of two close events, chosen by the constructor
 * flag, so the container can remove the player.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Threading;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using MessageBox = System.Windows.MessageBox;
using Path = System.Windows.Shapes.Path;

namespace AllaNia.Core.UserControls
{
    public partial class VideoPlayer
    {
        #region Events

        /// <summary>
        /// Raised when playback ends or close is pressed, but only when containerIsGrdUstKatman was
        /// false.
        /// </summary>
        public event CloseObjectEventDelegate VideoPlayerClosedEventHandler;
        /// <summary>
        /// Raised instead of VideoPlayerClosedEventHandler when containerIsGrdUstKatman was true.
        /// </summary>
        public event CloseObjectEventDelegate QuestionAnswerVideoPlayerClosedEventHandler;

        #endregion

        #region Defs

        /// <summary>
        /// Drives TickTock every 200 ms on the UI thread once Loaded has run; it is stopped on
        /// close, on unload, or when the media has no known duration.
        /// </summary>
        private readonly DispatcherTimer _timer = new DispatcherTimer();
        /// <summary>
        /// Starts true, so the first toggle shrinks the video frame.
        /// </summary>
        private bool _videoFullScreen = true;
        /// <summary>
        /// Starting level handed to the VolumeControl, which uses a 0.0 to 1.0 scale here.
        /// </summary>
        private double _volume = 0.7;
        /// <summary>
        /// Duration in seconds, set in Media_MediaOpened; _uzunlukVar says whether it is known, and
        /// the bar, tick and seek math divide by or multiply with it.
        /// </summary>
        private double _videoUzunluk;
        private bool _uzunlukVar;
        private bool _isVolumeControlActive;
        private readonly bool _containerIsGrdUstKatman;
        /// <summary>
        /// Mirrors whether the media is playing so the play/pause button knows which way to toggle.
        /// </summary>
        private MediaStatus _status;
        private readonly string _uri;
        private VolumeControl _activeVolumeControl;
        private SubtitleControl _subtitleControl;

        #endregion

        #region Constructors

        /// <summary>
        /// Only stores the URI and flag and wires handlers; the media is not opened until Loaded. A
        /// setup failure is shown as a message tagged E177 instead of being thrown.
        /// </summary>
        public VideoPlayer(string mediaUri, bool containerIsGrdUstKatman = false)
        {
            try
            {
                InitializeComponent();
                _containerIsGrdUstKatman = containerIsGrdUstKatman;
                _uri = mediaUri;
                Loaded += usrVideoPlayer_Loaded;
                Unloaded += usrVideoPlayer_Unloaded;
                MouseDoubleClick += videoPlayer_MouseDoubleClick;
            }
            catch (Exception exception)
            {
                CommonService.ShowMessage(exception.Message, "", "E177");
            }
        }

        #endregion

        #region Events Handler

        private void videoPlayer_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // Only left double-clicks toggle full screen, by reusing the button handler.
            if (e.ChangedButton == System.Windows.Input.MouseButton.Left)
            {
                btnFullScreen_Click(sender, e);
            }
        }

        /// <summary>
        /// Does nothing until the duration is known. Otherwise the filled bar gets the played
        /// fraction of the track width, e.g. 30 s of a 120 s video on a 300 px track gives 75 px.
        /// </summary>
        private void TickTock(object sender, EventArgs e)
        {
            if (!_uzunlukVar)
            {
                return;
            }

            var currentTime = media.Position.TotalSeconds;
            var barLength = GetBarLength();

            // While the bar is shorter than the track less 3 px, only its left corners are rounded
            // so the right end looks cut; near full width all corners are rounded.
            brdTimeValue.CornerRadius = barLength < scrollCerceve.Width - 3 ? new CornerRadius(3, 0, 0, 3) : new CornerRadius(3);

            brdTimeValue.Width = barLength;

            // Subtitles advance on the same tick as the bar, so their timing follows the 200 ms
            // interval.
            if (_subtitleControl != null && _subtitleControl.IsSubTitleLoaded)
            {
                _subtitleControl.ShowSubtile();
            }

            // Elapsed time is truncated to whole seconds before formatting.
            txtTimeCurrent.Text = CommonHelper.ToTimeSpanString((int)currentTime);
        }

        /// <summary>
        /// Stops ticks and releases the media source when the control leaves the visual tree.
        /// </summary>
        private void usrVideoPlayer_Unloaded(object sender, RoutedEventArgs e)
        {
            _timer.Stop();
            media.Source = null;
        }

        private void usrVideoPlayer_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                AppSettingsModel.SetBg(brdPlayer);
                media.Source = new Uri(_uri);
                media.MediaEnded += media_MediaEnded;
                media.MediaOpened += Media_MediaOpened;
                // MediaElement honours Play, Pause and Stop calls only with Manual LoadedBehavior,
                // so this must be set before Play.
                media.LoadedBehavior = MediaState.Manual;
                media.Play();

                LoadVolumeControl();
                LoadSubtitle();

                _status = MediaStatus.Play;

                _timer.Interval = TimeSpan.FromMilliseconds(200);
                _timer.Tick += TickTock;
                _timer.Start();

            }
            catch (Exception exception)
            {
                // On any failure, E171 is shown and the media is left stopped with status Stop, so
                // the play button starts it from stopped.
                CommonService.ShowMessage(exception.Message, "", "E171");
                media.LoadedBehavior = MediaState.Manual;
                media.Stop();
                _status = MediaStatus.Stop;
            }
        }

        /// <summary>
        /// Any URI containing "http" gets no subtitles. Otherwise a SubtitleControl is built for
        /// the media, and only if it reports a loaded subtitle is it placed in brdSubtitle, its
        /// buttons shown, and kept for TickTock and the size buttons.
        /// </summary>
        private void LoadSubtitle()
        {
            if (_uri.Contains("http"))
            {
                subtitleControls.Visibility = Visibility.Collapsed;

                return;
            }

            var msc = new SubtitleControl(media);
            if (msc.IsSubTitleLoaded)
            {
                brdSubtitle.Child = msc;
                subtitleControls.Visibility = Visibility.Visible;
                _subtitleControl = msc;
            }
            else
            {
                subtitleControls.Visibility = Visibility.Collapsed;
            }
        }

        private double GetBarLength()
        {
            if (!_uzunlukVar)
            {
                return 0;
            }

            // Fraction played times the track's rendered width.
            return scrollCerceve.ActualWidth * media.Position.TotalSeconds / _videoUzunluk;
        }

        /// <summary>
        /// With a known duration, stores it in seconds, empties the bar and shows the total time.
        /// Without one, the seek track is hidden and the timer stopped, since ticks would have
        /// nothing to draw.
        /// </summary>
        private void Media_MediaOpened(object sender, RoutedEventArgs e)
        {
            if (media.NaturalDuration.HasTimeSpan)
            {
                _uzunlukVar = true;
                _videoUzunluk = media.NaturalDuration.TimeSpan.TotalSeconds;
                brdTimeValue.Width = 0;
                txtVideoDuration.Text = CommonHelper.ToTimeSpanString((int)_videoUzunluk);
                return;
            }
            _uzunlukVar = false;
            scrollCerceve.Visibility = Visibility.Hidden;
            _timer.Stop();
            _timer.IsEnabled = false;
        }

        private void media_MediaEnded(object sender, RoutedEventArgs e)
        {
            // Reaching the end closes the player through the same event choice as btnClose_Click.
            if (_containerIsGrdUstKatman)
            {
                QuestionAnswerVideoPlayerClosedEventHandler?.Invoke(this);

                return;
            }

            VideoPlayerClosedEventHandler?.Invoke(this);
        }

        private void seekBar_MouseDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // Marked handled so the press does not bubble on to outer elements.
            e.Handled = true;
            GotoSelectedPosition(e.GetPosition(scrollCerceve).X);
        }

        private void GotoSelectedPosition(double scrollPosition)
        {
            // Maps an x offset on the track to a time: x 150 on a 300 px track of a 120 s video
            // seeks to 60 s. The result is truncated to whole seconds.
            media.Position = new TimeSpan(0, 0, 0, (int)(_videoUzunluk * (scrollPosition / scrollCerceve.ActualWidth)));
        }

        /// <summary>
        /// Stops the timer and the media and drops the source before notifying the container, so
        /// playback has ended whatever the handler does.
        /// </summary>
        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            _timer.Stop();
            media.Stop();
            _timer.IsEnabled = false;
            media.Source = null;
            _status = MediaStatus.Stop;

            if (_containerIsGrdUstKatman)
            {
                QuestionAnswerVideoPlayerClosedEventHandler?.Invoke(this);

                return;
            }

            VideoPlayerClosedEventHandler?.Invoke(this);
        }

        private void btnPlayPause_Click(object sender, RoutedEventArgs e)
        {
            if (_status == MediaStatus.Play)
            {
                _status = MediaStatus.Pause;
                media.Pause();
                // The icon shows the opposite action: pathPlay while paused, pathPause while
                // playing.
                pathPlayPause.Data = pathPlay.Data;
            }
            else
            {
                _status = MediaStatus.Play;
                media.Play();
                pathPlayPause.Data = pathPause.Data;
            }
        }

        /// <summary>
        /// Full screen sizes the video frame to the control's current size; otherwise to that size
        /// divided by 1.7, e.g. 1700×850 gives 1000×500. Sizes are fixed at toggle time and do not
        /// follow later resizes.
        /// </summary>
        private void btnFullScreen_Click(object sender, RoutedEventArgs e)
        {
            _videoFullScreen = !_videoFullScreen;

            if (_videoFullScreen)
            {
                grdVideoCerceve.Width = ActualWidth;
                grdVideoCerceve.Height = ActualHeight;

                pathFullScreen.Visibility = Visibility.Collapsed;
                pathExitFullScreen.Visibility = Visibility.Visible;
            }
            else
            {
                grdVideoCerceve.Width = ActualWidth / 1.7;
                grdVideoCerceve.Height = ActualHeight / 1.7;

                pathFullScreen.Visibility = Visibility.Visible;
                pathExitFullScreen.Visibility = Visibility.Collapsed;
            }

        }

        /// <summary>
        /// Shows or hides the subtitle area; the icon is white while shown and gray while hidden.
        /// </summary>
        private void btnSubtitle_Click(object sender, RoutedEventArgs e)
        {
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

        private void btnSubtitleInreaseSize_Click(object sender, RoutedEventArgs e)
        {
            // Does nothing when no subtitle was loaded.
            _subtitleControl?.ChangeFontSize(true);
        }

        private void btnSubtitleDecreaseSize_Click(object sender, RoutedEventArgs e)
        {
            _subtitleControl?.ChangeFontSize(false);
        }

        #endregion

        #region UI

        /// <summary>
        /// Built at most once per player, since the flag turns repeat calls into no-ops. The new
        /// control gets a 0.0 to 1.0 range and starts at _volume.
        /// </summary>
        private void LoadVolumeControl()
        {
            if (_isVolumeControlActive)
            {
                return;
            }

            var volumeControl = new VolumeControl(media, 0.0, 1.0)
            {
                VerticalAlignment = VerticalAlignment.Center,
                HorizontalAlignment = HorizontalAlignment.Left
            };
            volumeControl.SetVolume(_volume);
            brdVolumeControl.Child = volumeControl;
            _activeVolumeControl = volumeControl;
            _isVolumeControlActive = true;
        }
        #endregion
    }
}
