using System.IO;

namespace AllaNia.Properties
{
    /// <summary>
    /// The program's own sounds, embedded from Resources\*.wav (silent placeholders: the
    /// originals are not in the repository).
    /// </summary>
    internal static class Resources
    {
        internal static Stream correct
        {
            get { return typeof(Resources).Assembly.GetManifestResourceStream("AllaNia.Resources.correct.wav"); }
        }

        internal static Stream wrong
        {
            get { return typeof(Resources).Assembly.GetManifestResourceStream("AllaNia.Resources.wrong.wav"); }
        }
    }
}
