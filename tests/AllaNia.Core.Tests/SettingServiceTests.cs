/*
 * Checks that SettingService.LoadSettings turns key=value lines into library settings, first from
 * lines given in the test and then from the Settings.ini embedded in the test assembly's
 * SettingsResource.
 */
using System.Resources;
using System.Text;
using AllaNia.Core.Services;
using Xunit;

namespace AllaNia.Core.Tests
{
    public class SettingServiceTests
    {
        [Fact]
        public void SettingsIniSetsTheLibrarySettings()
        {
            // A trailing carriage return and lower-case "true" are still read as true, and an
            // unknown key is skipped without failing the load.
            var setting = SettingService.LoadSettings(new[]
            {
                "ShowLogoOnStart=True",
                "PasswordProtected=true\r",
                "FieldSelectionIsActive=False",
                "LicenseCompanyId=17",
                "PublisherGuid=6d1c0a52-5c1e-4b8e-9b3e-0f7f1d0c2a11",
                "Unknown=1"
            });

            Assert.True(setting.ShowLogoOnStart);
            Assert.True(setting.PasswordProtected);
            Assert.False(setting.FieldSelectionIsActive);
            Assert.Equal(17, setting.LicenseCompanyId);
            // PublisherGuid is kept in a static on SettingService, not on the returned settings
            // object.
            Assert.Equal("6d1c0a52-5c1e-4b8e-9b3e-0f7f1d0c2a11", SettingService.PublisherGuid);
        }

        /// <summary>
        /// The library reads Settings.ini from the embedded SettingsResource as LibraryPage does; the
        /// resource holds no expireDate, so the licence's expiry check keeps its date.
        /// </summary>
        [Fact]
        public void TheLibraryReadsSettingsIniFromTheSettingsResource()
        {
            var resources = new ResourceManager(CommonService.Resources.SettingsResource, typeof(SettingServiceTests).Assembly);
            var settingBytes = resources.GetObject("Settings.ini") as byte[];

            Assert.NotNull(settingBytes);
            // Splitting on '\n' alone leaves '\r' at the end of each line, which LoadSettings
            // accepts, as the first test shows.
            var setting = SettingService.LoadSettings(Encoding.Default.GetString(settingBytes).Split('\n'));
            Assert.False(setting.ShowLogoOnStart);
            Assert.False(setting.PasswordProtected);
            // ResourceManager.GetObject gives null for a name the resource does not hold, so this
            // asserts there is no expireDate entry.
            Assert.Null(resources.GetObject("expireDate"));
        }
    }
}
