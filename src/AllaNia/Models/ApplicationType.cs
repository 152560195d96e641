/*
 * Bundles device, publisher, user and book identifiers, version data, login credentials, a result
 * flag with answer text, and a file size into one object that does no work of its own.
 */
namespace AllaNia.Models
{
    public class ApplicationType
    {
        public int AppDeviceNo { get; set; }
        public int Version { get; set; }
        public string DeviceId { get; set; }
        public string PublisherGuid { get; set; }
        public string UserId { get; set; }
        public string BookGuid { get; set; }
        public string GWebSiteGuid { get; set; }
        public string VersionName { get; set; }
        public string Mail { get; set; }
        public string Password { get; set; }
        public string DeviceDescription { get; set; }
        public bool Result { get; set; }
        public string Answer { get; set; }
        public long FileSize { get; set; }
    }
}
