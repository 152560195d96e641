/*
 * Activity callback that also hands over a CloseObjectEventDelegate, which takes a UserControl to
 * close.
 */
using AllaNia.Models;
using System.Collections.Generic;

namespace AllaNia.Events
{
    public delegate void ActivityClickedWithCloseEventDelegate(List<ActivityModel> activityList, ActivityModel activity, CloseObjectEventDelegate closeEvent);

}
