using AllaNia.Core.Services;
using Xunit;

namespace AllaNia.Core.Tests
{
    public class SettingServiceTests
    {
        [Fact]
        public void SettingsIniSetsTheLibrarySettings()
        {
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
            Assert.Equal("6d1c0a52-5c1e-4b8e-9b3e-0f7f1d0c2a11", SettingService.PublisherGuid);
        }
    }
}
