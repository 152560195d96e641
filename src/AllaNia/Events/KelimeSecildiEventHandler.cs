using AllaNia.Models;

namespace AllaNia.Events
{
    /// <summary>
    /// Handlers receive a GapFillingType defined in AllaNia.Models.
    /// </summary>
    public delegate void KelimeSecildiEventHandler(GapFillingType secilenKelime);

}
