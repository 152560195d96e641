/*
 * Stores the book's presentations as one JSON list in Presentations.json. The file is read again
 * on every access to PresentationList and rewritten in full on every change. A presentation is
 * identified by its name together with its CreatedDateTick. Create, delete and save each load the
 * list, match on that pair, and write the whole list back. Nothing is cached between calls.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using AllaNia.Core.Services;
using Newtonsoft.Json;

namespace AllaNia.Presentation
{
    /// <summary>
    /// The presentations of the open book, kept in Presentations.json in the book's folder.
    /// </summary>
    public static class Presentation
    {
        private static string DataFile
        {
            // Plain concatenation, so BaseBookDirectory must end with a separator. For example,
            // "C:\Books\" gives "C:\Books\Presentations.json".
            get { return CommonService.Paths.BaseBookDirectory + "Presentations.json"; }
        }

        public static IEnumerable<PresentationData> PresentationList
        {
            get
            {
                if (!File.Exists(DataFile))
                    return new List<PresentationData>();
                // A file containing the JSON literal null deserializes to null, which becomes an
                // empty list.
                return JsonConvert.DeserializeObject<List<PresentationData>>(File.ReadAllText(DataFile)) ?? new List<PresentationData>();
            }
        }

        public static PresentationData CreatePresentation(string name)
        {
            // The tick, together with the name, is the key that delete and save match on.
            var presentation = new PresentationData { PresentationName = name, CreatedDateTick = DateTime.Now.Ticks };
            // Concat is lazy; Save's ToList reads the file and appends the new item last.
            Save(PresentationList.Concat(new[] { presentation }));
            return presentation;
        }

        public static bool DeletePresentation(PresentationData presentation)
        {
            var list = PresentationList.ToList();
            // Every entry with the same key is removed. The file is rewritten even when nothing
            // matched.
            var removed = list.RemoveAll(x => x.CreatedDateTick == presentation.CreatedDateTick && x.PresentationName == presentation.PresentationName);
            Save(list);
            return removed > 0;
        }

        /// <summary>
        /// Stores the presentation over its saved copy (the same name and creation time).
        /// </summary>
        public static bool SavePresentation(PresentationData presentation)
        {
            var list = PresentationList.ToList();
            var index = list.FindIndex(x => x.CreatedDateTick == presentation.CreatedDateTick && x.PresentationName == presentation.PresentationName);
            // An unknown presentation returns false without writing. Only the first match is
            // replaced.
            if (index < 0)
                return false;
            list[index] = presentation;
            Save(list);
            return true;
        }

        private static void Save(IEnumerable<PresentationData> list)
        {
            File.WriteAllText(DataFile, JsonConvert.SerializeObject(list.ToList()));
        }
    }
}
