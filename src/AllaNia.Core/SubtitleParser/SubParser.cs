/*
 * Turns SubRip text into a list of timed items. A timecode line opens an item, each following
 * non-blank line becomes one of its text lines, and a blank line closes it. Lines met outside an
 * item that don't parse as a timecode are dropped.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using AllaNia.Core.Helpers;

namespace AllaNia.Core.SubtitleParser
{
    /// <summary>
    /// Reads SubRip (.srt) subtitles: numbered blocks of a "start --> end" timecode line and the
    /// text lines, separated by blank lines.
    /// </summary>
    public class SubParser : ISubtitlesParser
    {
        public List<SubtitleItem> ParseStream(Stream stream)
        {
            return ParseStream(stream, Encoding.UTF8);
        }

        public List<SubtitleItem> ParseStream(Stream stream, Encoding encoding)
        {
            var items = new List<SubtitleItem>();
            // The last argument lets a byte-order mark override the given encoding, so a UTF-16
            // file reads correctly even through the UTF-8 overload.
            var reader = new StreamReader(stream, encoding, true);
            SubtitleItem item = null;
            string line;
            while ((line = reader.ReadLine()) != null)
            {
                // Trimming first makes a line of only spaces count as the blank line that ends an
                // item.
                line = line.Trim();
                if (line == "")
                {
                    item = null;
                    continue;
                }
                int start, end;
                // A timecode is looked for only outside an item, so a timecode-like line inside
                // one is kept as text.
                if (item == null && CommonHelper.TryParseTimecodeLine(line, out start, out end))
                {
                    item = new SubtitleItem { StartTime = start, EndTime = end };
                    items.Add(item);
                    continue;
                }
                if (item != null)
                    item.Lines.Add(line);
            }
            return items;
        }
    }
}
