/*
 * Makes a button that shows the title of one book content entry and keeps the entry in Tag, so a
 * click handler can read it back. The entry is captured in the constructor and applied when the
 * control loads.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using AllaNia.Core.Enums;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.HomePage
{
    public partial class ExtrasButtonControl
    {
        private readonly EnglsihBookContent _unit;
        public double ImageGridWidth;
        public double ImageGridHeight;
        public double TxtWidth;
        public double TxtHeight;
        /// <summary>
        /// A single static colour shared by every instance, starting as black.
        /// </summary>
        public static System.Windows.Media.Color FirstColor = System.Windows.Media.Colors.Black;

        /// <summary>
        /// If InitializeComponent throws, the message is shown and the Loaded handler is not
        /// attached.
        /// </summary>
        public ExtrasButtonControl(EnglsihBookContent unit)
        {
            try
            {
                InitializeComponent();
                Loaded += UnitUserControl_Loaded;
                _unit = unit;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E396");
            }
        }

        private void UnitUserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtExtra.Text = _unit.Title;
            Tag = _unit;
        }

    }
}
