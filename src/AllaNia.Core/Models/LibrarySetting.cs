/*
 * Plain data with no logic: the flags and the logo's size and offsets.
 */
namespace AllaNia.Core.Models
{
    /// <summary>
    /// The publisher's Settings.ini (SettingService.LoadSettings) and the logo placement of
    /// Publisher.library.
    /// </summary>
    public class LibrarySetting
    {
        /// <summary>
        /// Each of the four flags is false and each number zero until set.
        /// </summary>
        public bool ShowLogoOnStart { get; set; }
        public bool FieldSelectionIsActive { get; set; }
        public bool PasswordProtected { get; set; }
        public bool IsSupervisor { get; set; }
        public int LicenseCompanyId { get; set; }
        public string PublisherGuid { get; set; }
        public double LogoWidth { get; set; }
        public double LogoHeight { get; set; }
        public double LogoTop { get; set; }
        public double LogoLeft { get; set; }
    }
}
