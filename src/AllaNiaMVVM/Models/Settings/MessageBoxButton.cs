/*
 * Button sets a message box can show, and the result it returns.
 */
namespace AllaNia.Models.Settings
{
    public enum MessageBoxButton
    {
        Ok,
        OkCancel,
        YesNo,
        YesNoCancel
    }

    public enum MessageBoxResult
    {
        Ok,
        Cancel,
        Yes,
        No
    }
}
