/*
 * Callback signature that hands one Avalonia UserControl to each subscribed handler.
 */
using Avalonia.Controls;
using Avalonia.Media;


namespace AllaNia.Events
{
   public delegate void CloseObjectEventDelegate(UserControl userControl);
}
