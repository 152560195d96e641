using System;
using System.Diagnostics;
using System.IO;

namespace AllaNia.Core.Helpers
{
    public static class ScreenKeyboardHelper
    {
        /// <summary>
        /// Opens Windows' on-screen keyboard for touch screens without a keyboard.
        /// </summary>
        public static void Open()
        {
            var osk = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.System), "osk.exe");
            Process.Start(new ProcessStartInfo(osk) { UseShellExecute = true });
        }
    }
}
