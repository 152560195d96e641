/*
 * Shows a book's page thumbnails eight at a time, one per grid grd0 to grd7, and lets the user
 * step between groups with the mouse wheel or the sclSayfa scroll bar. The grid list and group
 * count are filled only in the Loaded handler, so PartiGoster must not run before it. Clicking a
 * thumbnail raises PageThumbClicked with its page number, while the close button and the main grid
 * raise it with -1, which is no page index.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Interaction logic for Contents.xaml
    /// </summary>
    public partial class Contents
    {
        readonly List<Grid> _gridList = new List<Grid>();
        int _partiNow;
        int _partiCount;
        readonly BookModel _book;

        public event PageClickedEventHandler PageThumbClicked;

        public Contents(int thumbWidth, int thumbHeight, BookModel book)
        {
            try
            {
                InitializeComponent();
                _book = book;
                // Scales thumbHeight to a width of 152, doubles it and adds 24, e.g. thumbWidth
                // 304 and thumbHeight 400 give 24 + 2 * 200 = 424.
                brdCerceve.Height = 24 + (2 * (thumbHeight * (152d / thumbWidth)));
                Loaded += usrIcindekiler_Loaded;
                MouseWheel += usrIcindekiler_MouseWheel;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E534");
            }
        }

        void usrIcindekiler_MouseWheel(object sender, MouseWheelEventArgs e)
        {
            // A positive Delta (wheel up) goes back a group and anything else goes forward, kept
            // within 0 to _partiCount - 1.
            if (e.Delta > 0)
            {
                if (_partiNow > 0)
                    _partiNow--;
            }
            else
            {
                if (_partiNow < _partiCount - 1)
                    _partiNow++;
            }
            sclSayfa.Value = _partiNow;
            PartiGoster(_partiNow);
        }

        void usrIcindekiler_Loaded(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SetBg(brdCerceve);
            _gridList.Add(grd0);
            _gridList.Add(grd1);
            _gridList.Add(grd2);
            _gridList.Add(grd3);
            _gridList.Add(grd4);
            _gridList.Add(grd5);
            _gridList.Add(grd6);
            _gridList.Add(grd7);

            // Rounds up: 17 items give 2, then 16 < 17 makes 3 groups; 0 items give 0 groups and
            // no thumbnails.
            _partiCount = _book.BookItems.Count / 8;
            if (_partiCount * 8 < _book.BookItems.Count)
                _partiCount++;

            sclSayfa.Maximum = _partiCount - 1;
            PartiGoster(0);
        }

        private void PartiGoster(int partiNo)
        {
            // Old thumbnails are removed first so repeated calls for the same group don't stack
            // them.
            ResimleriTemizle();
            _partiNow = partiNo;
            var ilkSayfa = partiNo * 8;
            var sonSayfa = ilkSayfa + 7;
            // The last index is capped at the final item, e.g. group 2 of 17 items spans 16 to 23,
            // cut to 16, so only grd0 gets a thumbnail.
            if (sonSayfa > _book.BookItems.Count - 1)
                sonSayfa = _book.BookItems.Count - 1;

            var j = 0;
            for (var i = ilkSayfa; i <= sonSayfa; i++)
            {
                var thumb = new ContentsPageThumb(i, GetSayfaThumbBytes(i));
                thumb.MouseDown += thumb_MouseDown;
                _gridList[j].Children.Add(thumb);
                j += 1;
            }
        }

        public byte[] GetSayfaThumbBytes(int sayfaNo)
        {
            var resource = new ResourceManager(CommonService.Resources.ThumbPagesResource, Assembly.GetExecutingAssembly());
            // Yields null when no resource has this key, such as "Page5." plus the configured
            // extension, or when the resource is not a byte array.
            return resource.GetObject("Page" + sayfaNo + "." + AppSettingsModel.PageImageExtension) as byte[];
        }

        void thumb_MouseDown(object sender, MouseButtonEventArgs e)
        {
            PageThumbClicked?.Invoke(this, ((ContentsPageThumb)sender).PageNumber);
        }

        private void ResimleriTemizle()
        {
            foreach (var grid in _gridList)
            {
                grid.Children.Clear();
            }
        }

        private void btnKapat_Click(object sender, RoutedEventArgs e)
        {
            PageThumbClicked?.Invoke(this, -1);
        }

        private void AnaGridMouseDown(object sender, MouseButtonEventArgs e)
        {
            PageThumbClicked?.Invoke(this, -1);
        }

        void sclSayfa_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            // The double is truncated, so a value of 1.7 shows group 1.
            PartiGoster((int)sclSayfa.Value);
        }
    }
}
