/*
 * Callback signature that gives handlers a list of ActivityModel and one ActivityModel.
 */
using AllaNia.Models;
using System.Collections.Generic;

namespace AllaNia.Events
{
   public delegate void ActivityClickedDelegate(List<ActivityModel> activityList, ActivityModel activity);

}
