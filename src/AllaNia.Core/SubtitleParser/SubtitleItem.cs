/*
 * Holds one subtitle cue, with its start and end times in milliseconds and its text lines, and
 * formats it as a "start --> end: text" string.
 */
using System;
using System.Collections.Generic;

namespace AllaNia.Core.SubtitleParser
{
    public class SubtitleItem
    {
        public int StartTime { get; set; }
        public int EndTime { get; set; }
        public List<string> Lines { get; set; }

        public SubtitleItem()
        {
            Lines = new List<string>();
        }

        public override string ToString()
        {
            // Milliseconds go in the fifth argument, so 83500 becomes 0:00:01:23.5000000 under the
            // general long "G" format.
            var start = new TimeSpan(0, 0, 0, 0, StartTime);
            var end = new TimeSpan(0, 0, 0, 0, EndTime);

            var str = string.Format("{0:G} --> {1:G}: {2}", start, end, string.Join(Environment.NewLine, Lines));

            return str;
        }
    }
}
