/*
 * Handler given the clicked control and a page index.
 */
using System.Windows.Controls;

namespace AllaNia.Core.Events
{
    public delegate void PageClickedEventHandler(UserControl userKontrol, int secilenSayfaIndeks);
}
