/*
 * Declares a handler signature that receives the WPF UserControl an event concerns.
 */
using System.Windows.Controls;

namespace AllaNia.Core.Events
{
   public delegate void CloseObjectEventDelegate(UserControl userControl);
}
