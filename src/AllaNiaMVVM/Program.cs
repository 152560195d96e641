/*
 * Entry point that configures Avalonia for App with platform detection, the Inter font and trace
 * logging. It then runs the app under the classic desktop lifetime.
 */
using System;
using Avalonia;

namespace AllaNia
{
    internal static class Program
    {
        [STAThread]
        public static void Main(string[] args) => BuildAvaloniaApp()
            .StartWithClassicDesktopLifetime(args);

        public static AppBuilder BuildAvaloniaApp()
            => AppBuilder.Configure<App>()
                .UsePlatformDetect()
                .WithInterFont()
                .LogToTrace();
    }
}
