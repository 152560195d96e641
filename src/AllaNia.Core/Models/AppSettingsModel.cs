using System;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;

namespace AllaNia.Core.Models
{
    /// <summary>
    /// Process-wide settings shared by every screen; nothing here synchronizes access.
    /// </summary>
    public static class AppSettingsModel
    {
        public static Color SelectedColor = Colors.Black;
        public static Color PublisherBaseColor = Colors.Red;
        public static Brush PublisherBaseColorBrush;
        public static Brush DefaultButtonColor = (Brush)new BrushConverter().ConvertFromString("#4a148c");
        public static Brush ActiveButtonColor = (Brush)new BrushConverter().ConvertFromString("#DCDCDC");
        public static Brush DisabledButtonColor = (Brush)new BrushConverter().ConvertFromString("#DCDCDC");
        public static double SelectedThickness = 2;
        public static int SelectedEraserSize = 20;
        public static Shapes SelectedShape = Shapes.Line;
        public static ToolMode CurrentToolMode = ToolMode.Default;
        public static double Opacity = 0.4;
        public static bool AutoTransparencyToolBox;
        public static bool ShowDeveloperLogo = true;
        public static bool DarkToolBox;
        public static bool ToolBoxWithBg = true;
        public static string PageImageExtension = "adv";
        public static string ThumbImageExtension = "adv";
        public static BitmapImage MenuBgImage = null;
        public static BitmapImage TopBandImage = null;
        /// <summary>
        /// The licence runs out on this day; LibraryPage replaces it with the book's embedded expireDate.
        /// </summary>
        public static DateTime ExpireDateTime = new DateTime(2020, 7, 1);
        public static Color? AppToolBoxColor = null;
        public static double ScreenWidth;
        public static double ScreenHeight;
        public static Brush ToolBoxColor;
        public static Tuple<BookActivity, BookActivity> CurrentAndNextPage;

        /// <summary>
        /// Paints the dark theme's colour when DarkToolBox is set; otherwise from MenuBgImage when
        /// ToolBoxWithBg is true and the image is loaded, else from ToolBoxColor.
        /// </summary>
        public static void SetBg(this Panel panel)
        {
            panel.Background = ToolBoxBrush();
        }

        public static void SetBg(this Border border)
        {
            border.Background = ToolBoxBrush();
        }

        public static void SetBg(this Control control)
        {
            control.Background = ToolBoxBrush();
        }

        private static Brush ToolBoxBrush()
        {
            if (DarkToolBox)
                return new SolidColorBrush(Color.FromRgb(30, 30, 30));
            if (ToolBoxWithBg && MenuBgImage != null)
                return new ImageBrush(MenuBgImage);
            return ToolBoxColor ?? new SolidColorBrush(AppToolBoxColor ?? Color.FromRgb(70, 70, 70));
        }
    }
}
