/*
 * Callback signature that passes one BlankPageSettings argument, named backgroundInfo, to
 * handlers.
 */
using AllaNia.Models;

namespace AllaNia.Events
{
    public delegate void BackgroundIsChangedEventHandler(BlankPageSettings backgroundInfo);
}
