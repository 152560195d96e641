/*
 * Contract for reading a stream with a given encoding into a list of subtitle items.
 */
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace AllaNia.Core.SubtitleParser
{
    public interface ISubtitlesParser
    {
        List<SubtitleItem> ParseStream(Stream stream, Encoding encoding);
    }
}
