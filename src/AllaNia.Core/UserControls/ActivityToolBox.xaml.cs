/*
 * Drives an activity's tool strip. On load it shows only the buttons asked for, points the main
 * player at SoundUri and reads an optional time range from StartEndPosition. A 100 ms timer
 * watches both players and stops each at the end of its range. Item click sounds play in a second
 * player, so they don't move or stop the track. Reload stops the track before raising its event.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Threading;
using AllaNia.Core.Enums;
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;

namespace AllaNia.Core.UserControls
{
    /// <summary>
    /// The tool strip of an activity: its sound track (SoundUri, or the StartEndPosition part of
    /// it), the items' click sounds, reload, solve and the colour palette.
    /// </summary>
    public partial class ActivityToolBox
    {
        /// <summary>
        /// Raised by the reload button, after the track has been stopped.
        /// </summary>
        public event VoidMethodDelegate ReloadEventHandler;
        public event VoidMethodDelegate SolveActivityEventHandler;

        /// <summary>
        /// SoundUri and the Has/Show flags are read once, when the strip loads, so they must be set
        /// before that.
        /// </summary>
        public string SoundUri;
        /// <summary>
        /// A range in the form CommonHelper.TryParseTimecodeLine accepts, naming the part of
        /// SoundUri to play.
        /// </summary>
        public string StartEndPosition;
        public bool HasTrack;
        public bool ShowReloadActivity;
        public bool ShowSolveActivity;
        public bool ShowColorPalette;

        /// <summary>
        /// Starts at Stop. Play from Stop seeks to the range start; Play after Pause resumes where
        /// the track was.
        /// </summary>
        public MediaStatus MediaStatus { get; private set; } = MediaStatus.Stop;
        public bool ChildSoundPlaying { get; private set; }

        private int _trackStart;
        /// <summary>
        /// End of the track's range in milliseconds. The -1 default means no range, so the track
        /// plays to the file's end.
        /// </summary>
        private int _trackEnd = -1;
        /// <summary>
        /// End of the click sound's range in milliseconds, -1 for none. It is reset on each click.
        /// </summary>
        private int _clickEnd = -1;
        /// <summary>
        /// One timer checks both range ends ten times a second. It starts on load and stops on
        /// unload.
        /// </summary>
        private readonly DispatcherTimer _timer = new DispatcherTimer { Interval = TimeSpan.FromMilliseconds(100) };

        public ActivityToolBox()
        {
            InitializeComponent();
            Loaded += ActivityToolBox_Loaded;
            Unloaded += (s, e) => _timer.Stop();
            _timer.Tick += Timer_Tick;
        }

        private void ActivityToolBox_Loaded(object sender, RoutedEventArgs e)
        {
            brdTool.SetBg();
            // The play button shows only when there is a track whose file exists. The player gets
            // a source only in that case, so otherwise Play returns at once.
            btnPlay.Visibility = HasTrack && File.Exists(SoundUri) ? Visibility.Visible : Visibility.Collapsed;
            btnReload.Visibility = ShowReloadActivity ? Visibility.Visible : Visibility.Collapsed;
            btnSolve.Visibility = ShowSolveActivity ? Visibility.Visible : Visibility.Collapsed;
            if (ShowColorPalette)
            {
                var palette = new ColorAndThicknessBox(true, true, false);
                palette.ColorSelected += color => AppSettingsModel.SelectedColor = color;
                brdColorPalette.Child = palette;
            }
            if (btnPlay.Visibility == Visibility.Visible)
            {
                media.Source = new Uri(SoundUri);
                // Without a range, _trackStart stays 0 and _trackEnd stays -1, and the whole track
                // plays.
                if (!string.IsNullOrEmpty(StartEndPosition))
                    CommonHelper.TryParseTimecodeLine(StartEndPosition, out _trackStart, out _trackEnd);
            }
            _timer.Start();
        }

        public void ChangePlayerStatus(MediaStatus status)
        {
            switch (status)
            {
                case MediaStatus.Play:
                    if (media.Source == null) return;
                    // With a range of 5000–12000, Play from Stop seeks to 5 s and the timer stops
                    // the track once it reaches 12 s.
                    if (MediaStatus == MediaStatus.Stop && _trackEnd > 0)
                        media.Position = TimeSpan.FromMilliseconds(_trackStart);
                    media.Play();
                    break;
                case MediaStatus.Pause:
                    media.Pause();
                    break;
                case MediaStatus.Stop:
                    // Stop silences the click sound as well.
                    media.Stop();
                    clickMedia.Stop();
                    ChildSoundPlaying = false;
                    break;
            }
            // The status is recorded only after acting, so the check in Play sees the status the
            // player had before.
            MediaStatus = status;
            pathPlay.Visibility = status == MediaStatus.Play ? Visibility.Collapsed : Visibility.Visible;
            pathPause.Visibility = status == MediaStatus.Play ? Visibility.Visible : Visibility.Collapsed;
        }

        /// <summary>
        /// Plays the startEndPosition part of soundPath, or all of it without one.
        /// </summary>
        public void PlayClickSound(string startEndPosition, string soundPath)
        {
            if (!File.Exists(soundPath)) return;
            int start = 0;
            _clickEnd = -1;
            // With an empty range the click plays from its start to the end of the file.
            if (!string.IsNullOrEmpty(startEndPosition))
                CommonHelper.TryParseTimecodeLine(startEndPosition, out start, out _clickEnd);
            clickMedia.Source = new Uri(soundPath);
            // A negative start is played from 0.
            clickMedia.Position = TimeSpan.FromMilliseconds(Math.Max(start, 0));
            clickMedia.Play();
            ChildSoundPlaying = true;
        }

        private void Timer_Tick(object sender, EventArgs e)
        {
            // Stopping through ChangePlayerStatus sets the status to Stop, so the next Play seeks
            // back to the range start.
            if (MediaStatus == MediaStatus.Play && _trackEnd > 0 && media.Position.TotalMilliseconds >= _trackEnd)
                ChangePlayerStatus(MediaStatus.Stop);
            if (ChildSoundPlaying && _clickEnd > 0 && clickMedia.Position.TotalMilliseconds >= _clickEnd)
            {
                clickMedia.Stop();
                ChildSoundPlaying = false;
            }
        }

        private void media_MediaEnded(object sender, RoutedEventArgs e)
        {
            // A track that ends goes to Stop, so the next Play starts again from the range start.
            ChangePlayerStatus(MediaStatus.Stop);
        }

        private void clickMedia_MediaEnded(object sender, RoutedEventArgs e)
        {
            clickMedia.Stop();
            ChildSoundPlaying = false;
        }

        private void btnPlay_Click(object sender, RoutedEventArgs e)
        {
            ChangePlayerStatus(MediaStatus == MediaStatus.Play ? MediaStatus.Pause : MediaStatus.Play);
        }

        private void btnReload_Click(object sender, RoutedEventArgs e)
        {
            // The track stops before the reload is raised.
            ChangePlayerStatus(MediaStatus.Stop);
            ReloadEventHandler?.Invoke();
        }

        private void btnSolve_Click(object sender, RoutedEventArgs e)
        {
            SolveActivityEventHandler?.Invoke();
        }
    }
}
