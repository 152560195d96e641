/*
 * Fills a tile that shows one activity, with its background image and title, and stores the
 * activity model in Tag. The constructor keeps the model, and the Loaded handler builds the
 * display from it. GetBg looks for a background image file through a fixed chain of candidate
 * paths. If no file is found, it falls back to a built-in image chosen by the activity type.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using Application = System.Windows.Application;
using UserControl = System.Windows.Controls.UserControl;

namespace AllaNia.HomePage
{
    public partial class ActivityUserControl
    {
        private readonly ActivityModel _activity;
        private readonly string _unitPath;
        public double ImageGridWidth;
        public double ImageGridHeight;
        public double TxtWidth;
        public double TxtHeight;

        /// <summary>
        /// InitializeComponent runs before the fields are assigned. If it throws, the error is
        /// shown, Loaded is never hooked up and both fields stay null.
        /// </summary>
        public ActivityUserControl(ActivityModel activityModel, string unitPath)
        {
            try
            {
                InitializeComponent();
                Loaded += ActivityUserControl_Loaded;
                _activity = activityModel;
                _unitPath = unitPath;
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata", "AUC", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// ImageGridWidth and ImageGridHeight are read here, so the creator must set them before
        /// the control loads. If they are left at the default 0, the image border is sized to zero.
        /// </summary>
        private void ActivityUserControl_Loaded(object sender, RoutedEventArgs e)
        {
            unitImage.Source = GetBg();
            brdImage.Width = ImageGridWidth;
            brdImage.Height = ImageGridHeight;
            // An activity with a null or empty Title is labelled with its SubSubject instead.
            activityTitle.Text = string.IsNullOrEmpty(_activity.Title) ? _activity.SubSubject : _activity.Title;
            Tag = _activity;
        }

        /// <summary>
        /// Returns the first candidate path that exists as a file. Each failed File.Exists check
        /// moves on to the next candidate, and the resource images are used only when every file
        /// check fails.
        /// </summary>
        public BitmapImage GetBg()
        {
            // Both image path properties are format strings filled with ActivityBacground. For
            // example, a pattern "X\{0}.png" with background "b" gives "X\b.png".
            string bgName = string.Format(_activity.ActivityMappedImagePath, _activity.ActivityBacground);
            if (!File.Exists(bgName))
            {
                bgName = string.Format(_activity.ActivityGeneralImagePath, _activity.ActivityBacground);
                if (!File.Exists(bgName))
                {
                    // The flash card candidates share one base path. For a FlashCardImage of
                    // "cat", the names tried are cat-1.png, cat_1.png and cat_Sayfa_1.png in the
                    // FlashCards folder.
                    string generalImagePath = CommonService.Paths.BaseBookDirectory +
                                              @"Book\Images\FlashCards\" + _activity.FlashCardImage;
                    bgName = generalImagePath + "-1.png";
                    if (!File.Exists(bgName))
                    {
                        bgName = generalImagePath + "_1.png";
                        if (!File.Exists(bgName))
                        {
                            bgName = generalImagePath + "_Sayfa_1.png";
                            if (!File.Exists(bgName))
                            {
                                switch (_activity.ActivityType)
                                {
                                    case ActivityType.Sound:
                                        return new BitmapImage(new Uri("pack://application:,,,/AllaNia;component/Images/songs.png"));
                                    case ActivityType.Video:
                                        return new BitmapImage(new Uri("pack://application:,,,/AllaNia;component/Images/animation.png"));
                                    case ActivityType.PosterActivity:
                                        return new BitmapImage(new Uri("pack://application:,,,/AllaNia;component/Images/poster.png"));
                                    case ActivityType.FlashCard:
                                        return new BitmapImage(new Uri("pack://application:,,,/AllaNia;component/Images/flashcards.png"));
                                    // Activity types other than the four listed have no built-in
                                    // image, so they throw rather than return a picture.
                                    default:
                                        throw new ArgumentOutOfRangeException();
                                }
                            }
                        }
                    }
                }
            }

            // If the chosen file no longer exists at this point, the result is null and the tile's
            // image source is set to null.
            if (!File.Exists(bgName))
                return null;
            return new BitmapImage(new Uri(bgName));
        }
    }
}
