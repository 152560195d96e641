/*
 * A show/hide mark that toggles an image and an answer label together with a pair of eye icons.
 * Clicking either the view icons or the image flips IsHidden, and its setter applies all four
 * visibility changes at once. On Loaded, the hide icon takes the size of the show icon so that
 * switching between them does not shift the layout. Construction errors are shown as a message
 * instead of being thrown.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class MarkItem : UserControl
    {
        private readonly double _iconWidth;
        private readonly double _iconHeight;
        /// <summary>
        /// The field starts as true, so the first toggle shows the content.
        /// </summary>
        private bool _isHidden = true;

        private bool IsHidden
        {
            get { return _isHidden; }
            set
            {
                // Hidden, unlike Collapsed, keeps each element's layout space, so showing or
                // hiding does not move neighbouring elements. The show and hide icons are always
                // in opposite states.
                _isHidden = value;
                if (_isHidden)
                {
                    imgNesne.Visibility = Visibility.Hidden;
                    viewIconGizle.Visibility = Visibility.Hidden;
                    viewIconGoster.Visibility = Visibility.Visible;
                    CevapLabel.Visibility = Visibility.Hidden;

                }
                else
                {
                    imgNesne.Visibility = Visibility.Visible;
                    viewIconGizle.Visibility = Visibility.Visible;
                    viewIconGoster.Visibility = Visibility.Hidden;
                    CevapLabel.Visibility = Visibility.Visible;
                }
            }
        }

        private readonly double _sayfaZoomRatio = 1;

        public MarkItem(double sayfaZoomRatio, double iconGenislik, double iconYukseklik)
        {
            try
            {
                InitializeComponent();
                // Keeps the default of 1 unless construction gets this far.
                _sayfaZoomRatio = sayfaZoomRatio;
                Loaded += usrShowHide2_Loaded;
            }
            catch (Exception ex)
            {

                CommonService.ShowMessage(ex.Message, "", "A296");
            }
        }

        private void usrShowHide2_Loaded(object sender, RoutedEventArgs e)
        {
            // Copies the size only after the template has loaded, when the show icon's size is
            // available.
            viewIconGizle.Width = viewIconGoster.Width;
            viewIconGizle.Height = viewIconGoster.Height;
        }

        /// <summary>
        /// Hides only the clicked image. IsHidden, the icons and the label stay as they are.
        /// </summary>
        private void imgNesne_MouseDown(object sender, MouseButtonEventArgs e)
        {
            ((Image)sender).Visibility = Visibility.Hidden;
        }

        private void ViewMouseDown(object sender, MouseButtonEventArgs e)
        {
            // Both this handler and ImgMouseDown flip the same state, so either click target
            // toggles the mark.
            IsHidden = !IsHidden;
        }

        private void ImgMouseDown(object sender, MouseButtonEventArgs e)
        {
            IsHidden = !IsHidden;
        }
    }
}
