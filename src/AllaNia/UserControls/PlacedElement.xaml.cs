/*
 * A clickable element placed at a given top and left, built from either an ActivitySource or an
 * ActivityModel. Both forms raise IconClicked with the stored top and left on mouse-up. Only the
 * ActivitySource form hooks Loaded, so LoadIcons, which reads ElementTag, runs just for it.
 * LoadIcons shows a numbered PNG from the Icons folder, or tints the element green when none can
 * be shown.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System.Diagnostics;
using System.Resources;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Interaction logic for PlacedElement.xaml
    /// </summary>
    public partial class PlacedElement
    {
        public ActivitySource ElementTag;
        public ActivityModel ActivityModel;

        public event IconClickedEvetnHandler IconClicked;
        readonly double _left;
        readonly double _top;

        public PlacedElement(ActivitySource elemanTag, double areaTop, double areaLeft)
        {
            InitializeComponent();
            ElementTag = elemanTag;
            _left = areaLeft;
            _top = areaTop;
            Loaded += usrEleman_Loaded;
            PreviewMouseUp += usrEleman_PreviewMouseUp;
        }

        /// <summary>
        /// ElementTag stays null here, and Loaded is not hooked, so LoadIcons never reads it.
        /// </summary>
        public PlacedElement(ActivityModel activityModel, double areaTop, double areaLeft)
        {
            InitializeComponent();
            ActivityModel = activityModel;
            _left = areaLeft;
            _top = areaTop;
            PreviewMouseUp += usrEleman_PreviewMouseUp;
        }

        void usrEleman_PreviewMouseUp(object sender, MouseButtonEventArgs e)
        {
            // Passes top before left, the same order the constructors take them.
            IconClicked?.Invoke(this, _top, _left);
        }

        void usrEleman_Loaded(object sender, RoutedEventArgs e)
        {
            LoadIcons();

        }

        private void LoadIcons()
        {
            if (ElementTag.IconType != "icon" && ElementTag.IconType != "tablet")
                return;

            var iconLoaded = false;
            // The enum's numeric value names the file, e.g. an IconImage of value 3 gives
            // "Icons\3.png" under ExeDirectory.
            var iconPath = CommonService.Paths.ExeDirectory + @"Icons\" + ((int)ElementTag.IconImage) + ".png";
            if (File.Exists(iconPath))
            {
                var bytes = File.ReadAllBytes(iconPath);
                // An empty file counts as no icon.
                if (bytes.Count() != 0)
                {
                    iconLoaded = true;
                    using (System.IO.MemoryStream ms = new System.IO.MemoryStream(bytes))
                    {
                        imgIcon.Source = BitmapFrame.Create(ms, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                    }
                }
            }

            // Reached only for "icon" and "tablet" types; a missing or empty icon tints the
            // element green at alpha 60 of 255, except for Index sources.
            if (!iconLoaded && ElementTag.SourceType != GeneralTypes.Index)
            {
                Background = new SolidColorBrush(Color.FromArgb(60, 0, 128, 0));
            }
        }
    }
}
