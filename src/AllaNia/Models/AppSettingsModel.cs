/*
 * Holds application-wide settings as mutable static fields: drawing color, thickness, shape and
 * tool mode, toolbox styling, image extensions, limits and screen size. Any code can read or
 * change them. The SetBg overloads read the shared ToolBoxWithBg, MenuBgImage and ToolBoxColor to
 * paint a panel's background.
 */
using Avalonia.Controls;
using Avalonia.Media;
using Avalonia.Media.Imaging;
using AllaNia.Enums;
using AllaNia.Services;
using System;
using AllaNia.Services.CommonService;

namespace AllaNia.Models
{
    public static class AppSettingsModel
    {
        public static Color SelectedColor = Colors.Black;
        public static Color PublisherBaseColor = Colors.Red;
        /// <summary>
        /// PublisherBaseColorBrush and ToolBoxColor start as null, so painting with them before
        /// they are assigned leaves the background unset.
        /// </summary>
        public static Brush PublisherBaseColorBrush;
        /// <summary>
        /// The hex strings are parsed once, when the static fields are initialized.
        /// </summary>
        public static Brush DefaultButtonColor = (Brush)new BrushConverter().ConvertFromString("#4a148c");
        public static Brush ActiveButtonColor = (Brush)new BrushConverter().ConvertFromString("#DCDCDC");
        public static Brush DisabledButtonColor = (Brush)new BrushConverter().ConvertFromString("#DCDCDC");
        public static double SelectedThickness = 2;
        public static bool PageIsLoaded;
        public static Shapes SelectedShape = Shapes.Line;
        public static ToolMode CurrentToolMode = ToolMode.Default;
        public static double Opacity = 0.4;
        public static bool AutoTransparencyToolBox;
        public static bool ShowDeveloperLogo = true;
        public static bool DarkToolBox;
        public static bool ToolBoxWithBg =true;
        public static string PageImageExtension = "adv";
        public static string ThumbImageExtension = "adv";
        public static bool AutoStartTrack = false;
        public static Bitmap MenuBgImage = null;
        public static Bitmap TopBandImage = null;
        public static DateTime ExpireDateTime = new DateTime(2020, 7, 1);
        public static Color? AppToolBoxColor = null;
        public static int NoteLimit = 10;
        public static int HistoryLimit = 20;
        public static double ScreenWidth;
        public static double ScreenHeight;
        public static Brush ToolBoxColor;
        public static Tuple<BookActivity, BookActivity> CurrentAndNextPage;

        /// <summary>
        /// Uses MenuBgImage as an image brush when ToolBoxWithBg is set and the ToolBoxColor brush
        /// otherwise. The Canvas and Grid overloads follow the same rule; the Border overload does
        /// not.
        /// </summary>
        public static void SetBg(StackPanel border)
        {
            if (ToolBoxWithBg)
            {
                var panelBackGroundImageBrush = new ImageBrush { Source = MenuBgImage };
                border.Background = panelBackGroundImageBrush;
            }
            else
            {
                border.Background = ToolBoxColor;
            }
        }
        public static void SetBg(Border border)
        {
            // Clears the shared flag before testing it. A border therefore always gets the dark
            // gray solid brush, and later SetBg calls for a StackPanel, Canvas or Grid also fall
            // back to ToolBoxColor unless the flag is set again.
            ToolBoxWithBg = false;
            if (ToolBoxWithBg)
            {
                var panelBackGroundImageBrush = new ImageBrush { Source = MenuBgImage };
                border.Background = panelBackGroundImageBrush;
            }
            else border.Background = new SolidColorBrush((Color.FromRgb(70, 70, 70)));
        }
        public static void SetBg(Canvas canvas)
        {
            if (ToolBoxWithBg)
            {
                var panelBackGroundImageBrush = new ImageBrush { Source = MenuBgImage };
                canvas.Background = panelBackGroundImageBrush;
            }

            else canvas.Background = ToolBoxColor;
        }
        public static void SetBg(Grid grid)
        {
            if (ToolBoxWithBg)
            {
                var panelBackGroundImageBrush = new ImageBrush { Source = MenuBgImage };
                grid.Background = panelBackGroundImageBrush;
            }

            else grid.Background = ToolBoxColor;
        }
    }
}
