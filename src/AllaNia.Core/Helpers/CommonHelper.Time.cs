/*
 * Formats player positions and reads SubRip timecode lines: TryParseTimecodeLine splits at the
 * arrow and hands each side to TryParseTimecode, which builds a TimeSpan from h:m:s and an
 * optional fraction.
 */
using System;
using System.Text.RegularExpressions;

namespace AllaNia.Core.Helpers
{
    /// <summary>
    /// Times of the media players and the subtitles.
    /// </summary>
    public static partial class CommonHelper
    {
        /// <summary>
        /// Seconds as m:ss, or h:mm:ss from an hour on.
        /// </summary>
        public static string ToTimeSpanString(int seconds)
        {
            var time = TimeSpan.FromSeconds(seconds);
            // Example: 75 seconds gives 1:15 and 3725 gives 1:02:05; minutes are unpadded below an
            // hour.
            return time.TotalHours >= 1 ? time.ToString(@"h\:mm\:ss") : time.ToString(@"m\:ss");
        }

        /// <summary>
        /// Reads a SubRip timecode line, "00:00:01,500 --> 00:00:04,000", into milliseconds.
        /// </summary>
        public static bool TryParseTimecodeLine(string line, out int startMs, out int endMs)
        {
            // Both outputs stay -1 whenever false is returned.
            startMs = endMs = -1;
            var parts = Regex.Split(line ?? "", "-->");
            // A line with no arrow, or more than one, is rejected; null counts as empty.
            if (parts.Length != 2)
                return false;
            TimeSpan start, end;
            if (!TryParseTimecode(parts[0], out start) || !TryParseTimecode(parts[1], out end))
                return false;
            startMs = (int)start.TotalMilliseconds;
            endMs = (int)end.TotalMilliseconds;
            return true;
        }

        private static bool TryParseTimecode(string text, out TimeSpan time)
        {
            var match = Regex.Match(text, @"(\d+):(\d+):(\d+)(?:[,.](\d+))?");
            if (!match.Success)
            {
                time = TimeSpan.Zero;
                return false;
            }
            // The fraction is cut or padded to three digits: ",5" gives 500 ms, ",1234" gives 123.
            var ms = match.Groups[4].Success ? int.Parse(match.Groups[4].Value.PadRight(3, '0').Substring(0, 3)) : 0;
            // Groups 1 to 3 are hours, minutes and seconds; the match may sit anywhere, so
            // surrounding spaces are ignored.
            time = new TimeSpan(0, int.Parse(match.Groups[1].Value), int.Parse(match.Groups[2].Value), int.Parse(match.Groups[3].Value), ms);
            return true;
        }
    }
}
