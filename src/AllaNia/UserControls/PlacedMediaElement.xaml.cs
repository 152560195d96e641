/*
 * Shows a sound, video or link icon for an activity source and reports presses with the area
 * position it was built with. The icon is chosen when the control loads. A preview mouse-up or a
 * touch-down raises IconClicked with the stored top and left.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;

namespace AllaNia.UserControls
{
    public partial class PlacedMediaElement
    {
        public ActivitySource ElementTag;
        public ActivityModel ActivityModel;
        private readonly double _left;
        private readonly double _top;
        public event IconClickedEvetnHandler IconClicked;

        public PlacedMediaElement(ActivitySource elemanTag, double areaTop, double areaLeft)
        {
            InitializeComponent();
            ElementTag = elemanTag;
            _left = areaLeft;
            _top = areaTop;
            Loaded += usrEleman_Loaded;
            PreviewMouseUp += usrEleman_PreviewMouseUp;
            // Touch-down reuses the mouse-up handler through its EventArgs parameter.
            TouchDown += usrEleman_PreviewMouseUp;
        }

        private void usrEleman_PreviewMouseUp(object sender, EventArgs e)
        {
            // Passes the constructor's area coordinates, top before left, as the constructor
            // received them.
            IconClicked?.Invoke(this, _top, _left);
        }

        private void usrEleman_Loaded(object sender, RoutedEventArgs e)
        {
            LoadIcons();
        }

        private void LoadIcons()
        {
            var value = "";
            switch (ElementTag.IconImage)
            {
                case Icon.Sound:
                    value = "sound";
                    break;
                case Icon.Video:
                    value = "video";
                    break;
                case Icon.Link:
                    value = "link";
                    break;
            }

            // Any other icon value leaves value empty, so imgIcon keeps whatever source it already
            // had. Example: Icon.Video loads Resources/video.png from the AllaNia assembly.
            if (!string.IsNullOrEmpty(value))
                imgIcon.Source = new BitmapImage(new Uri("pack://application:,,,/AllaNia;component/Resources/" + value + ".png"));
        }
    }
}
