using Avalonia;
using Avalonia.Headless;
using AllaNia;

[assembly: AvaloniaTestApplication(typeof(AllaNia.Avalonia.Tests.TestAppBuilder))]

namespace AllaNia.Avalonia.Tests
{
    public class TestAppBuilder
    {
        public static AppBuilder BuildAvaloniaApp() => AppBuilder.Configure<App>()
            .UseSkia()
            .UseHeadless(new AvaloniaHeadlessPlatformOptions { UseHeadlessDrawing = false });
    }
}
