using System;
using System.IO;
using System.Runtime.InteropServices;
using System.ServiceModel;
using System.Text;
using AllaNia.Core.PublService;

namespace AllaNia.Core.Services
{
    /// <summary>
    /// The user's sign-in at the publisher's service and the drive user.inf is bound to.
    /// </summary>
    public static partial class CommonService
    {
        /// <summary>
        /// Signs the user in at the publisher's service. Returns "" on success, otherwise the reason.
        /// </summary>
        public static string VerifyUser(string mail, string password)
        {
            try
            {
                var client = new VideoSolutionClient(new BasicHttpBinding(), new EndpointAddress(SettingService.PublServiceUrl));
                var result = client.Login(mail, password);
                return result == null ? "Kullanıcı adı veya parola hatalı." : "";
            }
            catch (Exception ex)
            {
                return ex.Message;
            }
        }

        /// <summary>
        /// Serial number of the volume the program runs from; user.inf is bound to it.
        /// </summary>
        public static string GetExeDriveSerialNumber()
        {
            var root = Path.GetPathRoot(Paths.ExeDirectory);
            uint serial;
            if (!GetVolumeInformation(root, null, 0, out serial, out _, out _, null, 0))
                return "";
            return serial.ToString("X8");
        }

        [DllImport("kernel32.dll", CharSet = CharSet.Unicode, SetLastError = true)]
        private static extern bool GetVolumeInformation(string rootPathName, StringBuilder volumeNameBuffer,
            int volumeNameSize, out uint volumeSerialNumber, out uint maximumComponentLength, out uint fileSystemFlags,
            StringBuilder fileSystemNameBuffer, int fileSystemNameSize);
    }
}
