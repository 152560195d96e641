/*
 * Makes a larger unit card that shows the unit's title, description and resource image, sized from
 * public fields that the creator fills in. Hovering grows the image border and makes the card
 * fully opaque, and leaving undoes both. The unit is kept in Tag for click handling.
 */
using System;
using System.IO;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using Application = System.Windows.Application;
using MouseEventArgs = System.Windows.Input.MouseEventArgs;
using Path = System.IO.Path;
using UserControl = System.Windows.Controls.UserControl;

namespace AllaNia.HomePage
{
    public partial class UnitUserControl
    {
        private readonly EnglsihBookContent _unit;
        private readonly ActivityModel _activityModel;
        private readonly string _unitPath;
        /// <summary>
        /// These four sizes are applied in the Loaded handler, so they must be set before the
        /// control loads.
        /// </summary>
        public double ImageGridWidth;
        public double ImageGridHeight;
        public double TxtWidth;
        public double TxtHeight;

        public UnitUserControl(EnglsihBookContent unit, string unitPath)
        {
            try
            {
                InitializeComponent();
                Loaded += UnitUserControl_Loaded;
                _unit = unit;
                _unitPath = unitPath;
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "UUC", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        private void UnitUserControl_Loaded(object sender, RoutedEventArgs e)
        {
            unitTitle.Text = _unit.Title;
            unitDescription.Text = _unit.Description;


            // The image is loaded from the same resource set as in UnitControl. If the key is
            // missing, the image is left empty.
            ResourceManager rm = new ResourceManager(CommonService.Resources.UnitImagesResource, Assembly.GetExecutingAssembly());
            
            var objTest = rm.GetObject(_unit.Image) as byte[];
            
            if (objTest != null)
            {
                using (var ms = new MemoryStream(objTest))
                {
                    var image = new BitmapImage();
                    image.BeginInit();
                    image.CacheOption = BitmapCacheOption.OnLoad;
                    image.StreamSource = ms;
                    image.EndInit();
                    unitImage.Source = image;
                }
            }
            // The sizes are assigned after the image is set, so the border takes the caller's
            // values whether or not an image was found.
            brdImage.Width = ImageGridWidth;
            brdImage.Height = ImageGridHeight;

            grdTexts.Width = TxtWidth;
            grdTexts.Height = TxtHeight;
            Tag = _unit;
        }

        /// <summary>
        /// The enter and leave handlers must stay paired so the size returns to its base value. For
        /// example, a width of 200 becomes 220 on enter and 200 again on leave.
        /// </summary>
        private void brdClose_MouseEnter(object sender, MouseEventArgs e)
        {
            ChangeWidthAndHeight(20);
            mainContainer.Opacity = 1;
        }

        private void brdClose_MouseLeave(object sender, MouseEventArgs e)
        {
            ChangeWidthAndHeight(-20);
            mainContainer.Opacity = 0.8;
        }

        /// <summary>
        /// The same amount is added to both width and height, so a negative value shrinks the
        /// border.
        /// </summary>
        private void ChangeWidthAndHeight(int value)
        {
            brdImage.Width += value;
            brdImage.Height += value;
        }
    }
}
