/*
 * Shows subtitles for a MediaElement, read from an .srt file with the same path as the media. The
 * constructor parses the file with SubParser and sets IsSubTitleLoaded. The owner then calls
 * ShowSubtile repeatedly to display the cue at the current position. Plus and minus buttons change
 * the font size.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using AllaNia.Core.SubtitleParser;

namespace AllaNia.Core.UserControls
{
    /// <summary>
    /// Interaction logic for SubtitleControl.xaml
    /// </summary>
    public partial class SubtitleControl
    {
        /// <summary>
        /// Shared with the owning player. Read for its source path and its position.
        /// </summary>
        private readonly MediaElement _media;
        /// <summary>
        /// Stays null unless parsing succeeds, which makes ShowSubtile do nothing.
        /// </summary>
        private System.Collections.Generic.List<SubtitleItem> _subtitleList;
        /// <summary>
        /// Remembers the cue on screen so the text is rewritten only when the cue changes.
        /// </summary>
        private SubtitleItem _currentSubtitle;
        public bool IsSubTitleLoaded = false;

        public SubtitleControl(MediaElement media)
        {
            InitializeComponent();
            _media = media;
            LoadSubtitle();
        }

        public void LoadSubtitle()
        {
            try
            {
                // For example, a path ending in song.mp3 gives song.srt. A null source throws here
                // and is caught below.
                var ext = System.IO.Path.GetExtension(_media.Source.LocalPath);
                var srtPath = _media.Source.LocalPath.Replace(ext, ".srt");
                if (!File.Exists(srtPath))
                {
                    IsSubTitleLoaded = false;
                    return;
                }
                var parser = new SubParser();
                using (FileStream fileStream = File.OpenRead(srtPath))
                {
                    _subtitleList= parser.ParseStream(fileStream);
                }

                // Shows the cue for the current position right away.
                ShowSubtile();
                IsSubTitleLoaded = true;
            }
            catch (Exception ex)
            {
                IsSubTitleLoaded = false;
            }
        }

        public void ShowSubtile()
        {
            if (_subtitleList == null) return;
            // Uses strict bounds in milliseconds. A cue from 1000 to 4000 shows at 2500 but not at
            // exactly 1000.
            var subtitle = _subtitleList.FirstOrDefault(c => c.StartTime < _media.Position.TotalMilliseconds && c.EndTime > _media.Position.TotalMilliseconds);
            if (subtitle != null)
            {
                brdSubtitleContainer.Visibility = System.Windows.Visibility.Visible;
                if (subtitle.Equals(_currentSubtitle)) return;
                _currentSubtitle = subtitle;
                // Cue lines are joined with newlines and set through the Html property.
                txtSubtitle.Html = string.Join("\n", subtitle.Lines);
            }
            else
            {
                brdSubtitleContainer.Visibility = System.Windows.Visibility.Collapsed;
            }
        }

        public void btnPlus_OnClick(object sender, RoutedEventArgs e)
        {
            ChangeFontSize(true);
        }

        public void btnMinus_OnClick(object sender, RoutedEventArgs e)
        {
            ChangeFontSize(false);
        }

        /// <summary>
        /// With the default step of 2, a size of 12 becomes 14 or 10.
        /// </summary>
        public void ChangeFontSize(bool isIncrease, int change = 2)
        {
            // A change that would bring the size to zero or below is ignored.
            var newSize = isIncrease ? txtSubtitle.FontSize + change : txtSubtitle.FontSize - change;
            if (newSize > 0) txtSubtitle.FontSize = newSize;
        }
    }
}
