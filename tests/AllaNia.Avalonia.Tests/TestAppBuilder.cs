/*
 * Makes Avalonia's headless xUnit runner build the program's own App with Ui's lifetime and real
 * Skia rendering, without a screen.
 */
using Avalonia;
using Avalonia.Headless;
using AllaNia;

[assembly: AvaloniaTestApplication(typeof(AllaNia.Avalonia.Tests.TestAppBuilder))]

namespace AllaNia.Avalonia.Tests
{
    public class TestAppBuilder
    {
        public static AppBuilder BuildAvaloniaApp() => AppBuilder.Configure(() => new App { ApplicationLifetime = Ui.Lifetime })
            .UseSkia()
            .UseHeadless(new AvaloniaHeadlessPlatformOptions { UseHeadlessDrawing = false });
    }
}
