/*
 * Implements a clickable item whose two icon views, viewIconGizle and viewIconGoster, swap
 * visibility each time the view is pressed, with IsHidden holding the current state. The
 * gap-filling type passed to the constructor decides whether viewIconGizle takes part at all: only
 * for FillBlanks is it shown, hidden and resized on load, while for other types only
 * viewIconGoster changes. GapFillingAnswer and MainPosition are public fields for callers to set
 * and read.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Microsoft.Expression.Shapes;
using AllaNia.Core.Enums;
using AllaNia.Core.Services;

// ReSharper disable CheckNamespace

namespace AllaNia.UserControls {

    /// <summary>
    /// Interaction logic for GapFillingItem.xaml
    /// </summary>
    public partial class GapFillingItem {

        private readonly double _iconWidth;
        private readonly double _iconHeight;
        /// <summary>
        /// Starts true without running the setter, so both views keep their XAML visibility until
        /// the first change of IsHidden.
        /// </summary>
        private bool _isHidden = true;
        private readonly double _sayfaZoomRatio = 1;
        private readonly GapFillingToolBoxType _gapFillingType;


        public bool IsHidden {
            get {
                return _isHidden;
            }
            // Setting IsHidden updates the views at once. True shows viewIconGoster and collapses
            // viewIconGizle. False shows viewIconGizle and only hides viewIconGoster, so it keeps
            // its layout space.
            set {
                _isHidden = value;

                if (_isHidden) {

                    if (_gapFillingType == GapFillingToolBoxType.FillBlanks)
                        viewIconGizle.Visibility = Visibility.Collapsed;

                    viewIconGoster.Visibility = Visibility.Visible;
                } else {

                    if (_gapFillingType == GapFillingToolBoxType.FillBlanks)
                        viewIconGizle.Visibility = Visibility.Visible;

                    viewIconGoster.Visibility = Visibility.Hidden;
                }
            }
        }

        public GapFillingAnswer GapFillingAnswer;
        public Thickness MainPosition;

        public GapFillingItem(double sayfaZoomRatio, double iconGenislik, double iconYukseklik, GapFillingToolBoxType gapFillingType) {
            try {
                InitializeComponent();

                _sayfaZoomRatio = sayfaZoomRatio;
                _gapFillingType = gapFillingType;
                Loaded += usrShowHide2_Loaded;

            } catch (Exception ex) {
                CommonService.ShowMessage(ex.Message, "", "A296");
            }
        }

        /// <summary>
        /// Runs after loading, when viewIconGoster's Width and Height from XAML are in place.
        /// Copying them gives viewIconGizle the same box, so swapping the two does not change the
        /// item's size.
        /// </summary>
        private void usrShowHide2_Loaded(object sender, RoutedEventArgs e) {

            if (_gapFillingType == GapFillingToolBoxType.FillBlanks) {
                viewIconGizle.Width = viewIconGoster.Width;
                viewIconGizle.Height = viewIconGoster.Height;
            }
        }

        private void ViewMouseDown(object sender, MouseButtonEventArgs e) {
            IsHidden = !IsHidden;
        }
    }
}
