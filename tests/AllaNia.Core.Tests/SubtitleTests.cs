/*
 * Feeds a two-entry SRT text through SubParser as a UTF-8 stream and checks each entry's start and
 * end times in milliseconds and its text lines, with the italic tags left in place.
 */
using System.IO;
using System.Text;
using AllaNia.Core.SubtitleParser;
using Xunit;

namespace AllaNia.Core.Tests
{
    public class SubtitleTests
    {
        [Fact]
        public void SrtFileGivesTimedLines()
        {
            var srt = "1\r\n00:00:01,500 --> 00:00:04,000\r\nMerhaba\r\n<i>dünya</i>\r\n\r\n2\r\n00:01:02,000 --> 00:01:03,250\r\nİkinci satır\r\n";
            using (var stream = new MemoryStream(Encoding.UTF8.GetBytes(srt)))
            {
                var items = new SubParser().ParseStream(stream);

                Assert.Equal(2, items.Count);
                Assert.Equal(1500, items[0].StartTime);
                Assert.Equal(4000, items[0].EndTime);
                Assert.Equal(new[] { "Merhaba", "<i>dünya</i>" }, items[0].Lines);
                // 00:01:02,000 is one minute plus two seconds, so 60000 + 2000 = 62000 ms.
                Assert.Equal(62000, items[1].StartTime);
                Assert.Equal(63250, items[1].EndTime);
                Assert.Equal(new[] { "İkinci satır" }, items[1].Lines);
            }
        }
    }
}
