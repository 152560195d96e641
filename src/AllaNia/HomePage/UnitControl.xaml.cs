/*
 * Makes a unit tile in one of two layouts, an image panel or a text-only panel, chosen once in the
 * constructor. In image mode the unit picture is read as bytes from the assembly's resources,
 * using the unit's Image value as the key. Both layouts show the title and store the unit in Tag.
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
    public partial class UnitControl
    {
        private readonly EnglsihBookContent _unit;
        private readonly string _unitPath;

        public UnitControl(EnglsihBookContent unit, string unitPath, bool showImage)
        {
            try
            {
                InitializeComponent();
                // Only one of the two Loaded handlers is attached, so the layout cannot change
                // after construction.
                if (showImage)
                    Loaded += UnitControl_Loaded;
                else
                    Loaded += UnitControlText_Loaded;
                _unit = unit;
                _unitPath = unitPath;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E396");
            }
        }

        private void UnitControl_Loaded(object sender, RoutedEventArgs e)
        {
            brdMainText.Visibility = Visibility.Collapsed;
            brdMain.Visibility = Visibility.Visible;
            unitText.Text = _unit.Title;
            Tag = _unit;

            ResourceManager rm = new ResourceManager(CommonService.Resources.UnitImagesResource, Assembly.GetExecutingAssembly());
            
            // GetObject returns null when there is no resource with that name. In that case no
            // image is set and the title alone is shown.
            var objTest = rm.GetObject(_unit.Image) as byte[];
            
            if (objTest != null)
            {
                using (var ms = new MemoryStream(objTest))
                {
                    var image = new BitmapImage();
                    image.BeginInit();
                    // OnLoad makes the bitmap decode the whole stream during EndInit, which is why
                    // the MemoryStream can be disposed as soon as the using block ends.
                    image.CacheOption = BitmapCacheOption.OnLoad;
                    image.StreamSource = ms;
                    image.EndInit();
                    unitImage.Source = image;
                    Tag = _unit;
                }
                rm.ReleaseAllResources();
            }
        }

        /// <summary>
        /// Text mode reverses the visibility of the two borders and never touches the resources.
        /// </summary>
        private void UnitControlText_Loaded(object sender, RoutedEventArgs e)
        {
            brdMainText.Visibility = Visibility.Visible;
            brdMain.Visibility = Visibility.Collapsed;
            unitText.Text = _unit.Title;
            Tag = _unit;
        }

    }

}
