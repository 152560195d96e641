namespace AllaNia.Core.Services
{
    /// <summary>
    /// The program shows its messages in a WPF window (CommonService.Messages.cs), which doesn't
    /// run here. In the tests a message the code shows fails the test with its code and text.
    /// </summary>
    public static partial class CommonService
    {
        public static void ShowMessage(string message, string title = "", string messageCode = "")
        {
            throw new Xunit.Sdk.XunitException(messageCode + ": " + message);
        }
    }
}
