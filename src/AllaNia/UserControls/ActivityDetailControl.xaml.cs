/*
 * Shows one activity page. On load it copies the activity's sound from embedded resources to a
 * temp folder, builds a toolbox, sets the background and places one interactive control per
 * ActivityDetail on canvasActivity, all scaled by one screen-fit factor. Clicks, drags and mouse
 * moves on those controls reach handlers here, which judge answers by comparing each detail's
 * Group, record finished pairs with IsUsed, play a correct or wrong sound and ask the toolbox to
 * play clip ranges. The toolbox's reload and solve requests walk the canvas's visual children by
 * control type and DetailType to reset or reveal each activity kind. Drag state sits in static
 * MoveStruct fields, and the dragged shape, pending memory card and half-drawn match line sit in
 * instance fields, so the handlers rely on a down-move-up or first-click-second-click order.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Media;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Media.Effects;
using System.Windows.Media.Imaging;
using System.Windows.Shapes;
using AllaNia.ActivityButtons;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Extensions;
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using AllaNia.Core.UserControls;
using AllaNia.Properties;
using Size = System.Windows.Size;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Description for ActivityDetailControl.
    /// </summary>
    public partial class ActivityDetailControl : UserControl
    {
        /// <summary>
        /// Holds the drag in progress for ListenAndStick: mouse down sets it, mouse move reads it
        /// and mouse up clears moving. The fields are static, so one drag state is shared by every
        /// ActivityDetailControl in the process rather than kept per control.
        /// </summary>
        private struct MoveStruct
        {
            public static bool moving;
            public static Point mouseFirstPosition;
            public static double objectTop;
            public static double objectLeft;
        }
        /// <summary>
        /// Raised through OnActivityClosed when Escape is pressed, with this control as the
        /// argument, so whoever listens can take the page away.
        /// </summary>
        public event CloseObjectEventDelegate ActivityClosed;
        /// <summary>
        /// Starts at 100 and grows by one each time a drag starts, so the most recently grabbed
        /// shape draws above all earlier ones; SetCorrectCombine reuses the current value for
        /// placed answers.
        /// </summary>
        private int _lastZIndex = 100;
        /// <summary>
        /// Screen-fit scale applied to every position and size read from the activity data; it is
        /// computed once in the constructor and never changes afterwards.
        /// </summary>
        private readonly double _coef;
        private ActivityToolBox _activityToolBox;
        private readonly ActivityModel _activity;
        /// <summary>
        /// The ListenAndStick answer being dragged. It is null before any drag and after a drop
        /// onto a target; after a drop that hits nothing it keeps the shape, but MoveStruct.moving
        /// is false so moves ignore it.
        /// </summary>
        private DragDropButtonContol _draggedShape;
        /// <summary>
        /// First card turned in the current memory-game pair; null while the next click is a first
        /// pick.
        /// </summary>
        private MemoryGameButtonControl _memoryGameButtonControl;
        /// <summary>
        /// True between the first and second click of a TraceAndMatch pairing; while it is true,
        /// matchActivity_MouseMove stretches _line toward the pointer.
        /// </summary>
        private bool _matchActivityStarted;
        /// <summary>
        /// The shape clicked first in the pending TraceAndMatch pair, compared by Group with the
        /// second click.
        /// </summary>
        private DragDropButtonContol _firstMatchControl;
        /// <summary>
        /// Line for the pending match; each first click replaces it with a new Line, so this
        /// initial instance is only touched if a removal runs before any match starts.
        /// </summary>
        private Line _line = new Line();

        /// <summary>
        /// Initializes a new instance of the <see cref="ActivityDetailControl"/> class.
        /// </summary>
        public ActivityDetailControl(ActivityModel activity)
        {
            // _coef below divides by this.Width and this.Height, so the sizes set by the markup
            // must already be in place; an unset WPF Width is NaN, which would make _coef and
            // every placement NaN.
            InitializeComponent();
            _activity = activity;
            var screenHeight = AppSettingsModel.ScreenHeight;
            var screenWidth = AppSettingsModel.ScreenWidth;
            // Taking the smaller ratio fits the whole design on screen without stretching.
            // Example: a 1920x1080 screen and a 1280x800 design give min(1.5, 1.35) = 1.35.
            _coef = Math.Min(screenWidth / this.Width, screenHeight / this.Height);
            Loaded += ActivityDetailControl_Loaded;
            // Esc closes the activity; the control takes the keyboard when it is shown.
            Focusable = true;
            Loaded += (s, e) => Focus();
            // Keys other than Escape are ignored; Escape raises ActivityClosed directly, without
            // resetting any activity state first.
            KeyDown += (s, e) =>
            {
                if (e.Key == Key.Escape)
                    OnActivityClosed(this);
            };
        }

        /// <summary>
        /// Runs once the control is in the visual tree. It prepares the activity sound file,
        /// creates and wires the toolbox, sets the background, then places the items. Items come
        /// last so the toolbox exists before any item click can reach PlaySound, which reads
        /// _activityToolBox.
        /// </summary>
        private void ActivityDetailControl_Loaded(object sender, RoutedEventArgs e)
        {
            var tempDirectory = CommonService.Paths.BookTempFile;
            // The temp folder is created on demand; Directory.CreateDirectory also creates any
            // missing parent folders.
            if (!Directory.Exists(tempDirectory))
            {
                Directory.CreateDirectory(tempDirectory);
            }

            // The toolbox is given a file path, not bytes, so the resource is copied to disk once
            // as SoundUri plus .mp3; an existing file of that name is reused without comparing
            // contents.
            var tempSoundPath = tempDirectory + "\\" + _activity.SoundUri + ".mp3";
            if (!File.Exists(tempSoundPath))
            {
                var ass = new ResourceManager(CommonService.Resources.SoundResource, System.Reflection.Assembly.GetExecutingAssembly()).GetObject(_activity.SoundUri + ".mp3") as byte[];
                // When the resource is missing or not a byte array nothing is written, yet the
                // same path is still handed to the toolbox below.
                if (ass != null)
                {
                    File.WriteAllBytes(tempSoundPath, ass);
                }
            }

            _activityToolBox = new ActivityToolBox
            {
                SoundUri = tempSoundPath,
                StartEndPosition = _activity.StartEndPosition,
                HasTrack = _activity.HasTrack,
                ShowReloadActivity = _activity.ShowReloadActivity,
                ShowSolveActivity = _activity.ShowSolveActivity,
                ShowColorPalette = _activity.ShowColorPalette,
            };
            // The toolbox's reload and solve buttons call back into ReloadActivity and
            // SolveActivity on this control.
            _activityToolBox.ReloadEventHandler += ReloadActivity;
            _activityToolBox.SolveActivityEventHandler += SolveActivity;
            brdActivityToolBox.Child = _activityToolBox;
            // When the activity names no background, bgImage keeps whatever source it already has.
            if (!string.IsNullOrEmpty(_activity.ActivityBacground))
            {
                bgImage.Source = GetBg();
            }

            PlaceItems();
        }

        /// <summary>
        /// Looks up the background bytes by name in the activities image resources and decodes them
        /// into a BitmapImage; returns null when the resource is absent or not a byte array.
        /// </summary>
        public BitmapImage GetBg()
        {

            var bImage = new BitmapImage();

            var imageData = new ResourceManager(CommonService.Resources.ActivitiesImagesResource, System.Reflection.Assembly.GetExecutingAssembly()).GetObject(_activity.ActivityBacground) as byte[];
            if (imageData != null)
            {
                using (var stream = new MemoryStream(imageData))
                {
                    bImage.BeginInit();
                    // OnLoad makes the bitmap decode fully during EndInit, which lets the stream
                    // be disposed when the using block ends; with the default option the bitmap
                    // could still need the closed stream.
                    bImage.CacheOption = BitmapCacheOption.OnLoad;
                    bImage.StreamSource = stream;
                    bImage.EndInit();
                }
                return bImage;
            }

            return null;
        }

        /// <summary>
        /// The place pictures.
        /// </summary>
        public void PlaceItems()
        {
            // Items are added in data order, and that order also decides drawing order among equal
            // z-indexes, with later items over earlier ones. An unknown DetailType throws from
            // PlaceItem, leaving earlier items placed and later ones missing.
            foreach (var item in _activity.ActivityDetail)
            {
                PlaceItem(item, _coef);
            }
        }

        private void PlaceItem(ActivityDetail psb, double coef)
        {
            // Stored coordinates are in design units and are scaled here. Example: XPosition 100
            // with coef 1.35 lands at 135.
            var xPosition = psb.XPosition * coef;
            var yPosition = psb.YPosition * coef;
            // Each detail object is mutated here, before its control is built, so it carries the
            // activity's mapped image path.
            psb.BaseImagePath = _activity.ActivityMappedImagePath;
            // A new Random is created on each call; only the TraceAndMatch case uses it, to pick a
            // frame colour.
            var rand = new Random();

            switch (psb.DetailType)
            {
                case ActivityDetailType.PointAndSay:
                    {
                        var txt = new PointAndSayButtonControl(psb, xPosition, yPosition, coef)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };
                        txt.ButtonClicked += PlaySound;
                        // Most item controls are positioned with Margin inside the canvas. The
                        // DragDropButtonContol kinds use Canvas.Left and Canvas.Top instead,
                        // because the drag and match code reads and moves those properties, and
                        // Canvas.GetLeft returns NaN for an element placed only by Margin.
                        txt.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        canvasActivity.Children.Add(txt);
                        break;
                    }
                case ActivityDetailType.TrueFalse:
                    {
                        var trueFalseControl = new TrueFalseButtonControl(psb, xPosition, yPosition, coef)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };

                        trueFalseControl.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        // The click is judged in CircleButton, using the detail stored in Tag.
                        trueFalseControl.MouseDown += CircleButton;
                        canvasActivity.Children.Add(trueFalseControl);
                        break;
                    }
                case ActivityDetailType.OnlyPlay:
                    {
                        var ctrl = new OnlySoundControl(psb)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };

                        ctrl.ButtonClicked += PlaySound;
                        ctrl.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        canvasActivity.Children.Add(ctrl);

                        break;
                    }
                case ActivityDetailType.ListenAndTrace:
                    {
                        var ctrl = new ListenAndTraceButtonControl(psb, xPosition, yPosition, coef)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };

                        ctrl.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        ctrl.ButtonClicked += PlaySound;

                        canvasActivity.Children.Add(ctrl);
                        break;
                    }
                case ActivityDetailType.ListenAndAct:
                    {

                        var ctrl = new SoundAndZoomControl(psb, xPosition, yPosition, coef)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };

                        ctrl.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        ctrl.ButtonClicked += PlaySound;
                        // ListenAndAct buttons play their clip and also toggle a 1.2x zoom through
                        // AnimateButton on each press.
                        ctrl.MouseDown += AnimateButton;

                        canvasActivity.Children.Add(ctrl);
                        break;


                    }
                case ActivityDetailType.ColourAndSay:
                    {
                        var ctrl = new OnlyButtonControl(psb)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };

                        ctrl.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        // A ColourAndSay button is paired with a hidden image that AddImage
                        // creates with the same detail in its Tag; the click reveals that image.
                        ctrl.ButtonClicked += AddNewBackground;

                        canvasActivity.Children.Add(ctrl);
                        AddImage(psb);
                        break;
                    }
                case ActivityDetailType.ListenAndStick:
                    {
                        var ctrl = new DragDropButtonContol(psb, true)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };
                        // Only mouse down is attached to the shape. Move and up are attached to
                        // this whole control, so a fast drag keeps following after the pointer
                        // leaves the shape.
                        ctrl.MouseDown += dragAndDrop_MouseDown;

                        Canvas.SetLeft(ctrl, xPosition);
                        Canvas.SetTop(ctrl, yPosition);

                        // InitialPosition is where reload returns the shape, and where an infinite
                        // answer goes back after a copy is placed.
                        ctrl.InitialPosition = new Point(xPosition, yPosition);
                        // Clicking a ListenAndStick item also looks for an image tagged with its
                        // detail; when none exists, AddNewBackground changes nothing.
                        ctrl.ButtonClicked += AddNewBackground;

                        MouseUp += dragAndDrop_MouseUp;
                        MouseMove += dragAndDrope_MouseMove;

                        canvasActivity.Children.Add(ctrl);
                        break;
                    }
                case ActivityDetailType.OnlyTrace:
                    {
                        var ctrl = new DragDropButtonContol(psb, false)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };
                        // PreviewMouseDown tunnels down from the root, so it reaches the shape
                        // before any child inside it can handle the press, and the trace registers
                        // wherever the click lands within the shape.
                        ctrl.PreviewMouseDown += onlyTraceActivity_MouseDown;
                        Canvas.SetLeft(ctrl, xPosition);
                        Canvas.SetTop(ctrl, yPosition);
                        canvasActivity.Children.Add(ctrl);
                        break;
                    }

                case ActivityDetailType.TraceAndMatch:
                    {
                        // Each channel is drawn from 50 to 149, because the upper bound of Next is
                        // exclusive, giving a mid-dark frame colour such as RGB(73, 140, 98).
                        var r = (byte)rand.Next(50, 150);
                        var g = (byte)rand.Next(50, 150);
                        var b = (byte)rand.Next(50, 150);
                        var ctrl = new DragDropButtonContol(psb, false)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb,
                        };
                        ctrl.PreviewMouseDown += matchActivity_MouseDown;
                        ctrl.FrameSolidColorBrush = new SolidColorBrush(Color.FromRgb(r, g, b));
                        Canvas.SetLeft(ctrl, xPosition);
                        Canvas.SetTop(ctrl, yPosition);
                        // matchActivity_MouseMove is attached to the whole control once per
                        // TraceAndMatch item; every call returns at once unless a match is in
                        // progress.
                        MouseMove += matchActivity_MouseMove;
                        canvasActivity.Children.Add(ctrl);
                        break;
                    }
                case ActivityDetailType.TraceAndColour:
                    {
                        var ctrl = new PointAndSayButtonControl(psb, xPosition, yPosition, coef)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };
                        ctrl.ButtonClicked += PlaySound;
                        ctrl.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        canvasActivity.Children.Add(ctrl);
                        break;
                    }
                case ActivityDetailType.MemoryGame:
                    {
                        var ctrl = new MemoryGameButtonControl(psb)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };
                        ctrl.ButtonClicked += PlaySound;
                        ctrl.MouseDown += memoryGame_MouseDown;
                        ctrl.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        canvasActivity.Children.Add(ctrl);
                        break;
                    }
                case ActivityDetailType.ListenAndColour:
                    {
                        var ctrl = new ColourShapeButtonControl(psb, xPosition, yPosition, coef)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };
                        ctrl.MouseDown += listenAndColour_MouseDown;
                        ctrl.ButtonClicked += PlaySound;
                        ctrl.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        canvasActivity.Children.Add(ctrl);
                        break;
                    }
                case ActivityDetailType.OpenImageList:
                    {
                        var ctrl = new OnlyButtonControl(psb)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };
                        ctrl.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        ctrl.ButtonClicked += OpenImageList;
                        canvasActivity.Children.Add(ctrl);
                        break;
                    }
                case ActivityDetailType.WordSearchPuzzle:
                    {
                        var ctrl = new OnlyButtonControl(psb)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };
                        ctrl.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        ctrl.ButtonClicked += MarkSelectedWord;
                        // Word-search buttons have no border, so only the background that AddBg
                        // applies marks a found word.
                        ctrl.RemoveBorder();
                        canvasActivity.Children.Add(ctrl);
                        break;
                    }
                case ActivityDetailType.InfoImage:
                    {
                        var ctrl = new OnlyButtonControl(psb)
                        {
                            Width = psb.Width * coef,
                            Height = psb.Height * coef,
                            Tag = psb
                        };
                        ctrl.Margin = new Thickness(xPosition, yPosition, 0, 0);
                        ctrl.ButtonClicked += OpenInfoImage;
                        // Info buttons get their own background from AddInfoBg; the click opens an
                        // overlay through OpenInfoImage.
                        ctrl.AddInfoBg();
                        canvasActivity.Children.Add(ctrl);
                        break;
                    }

                default:
                    // Any DetailType without a case here stops placement with an exception.
                    throw new ArgumentOutOfRangeException();
            }
        }

        /// <summary>
        /// Calls every resetter whichever kinds this page actually uses. Each resetter filters
        /// canvas children by control type and DetailType, so a kind with no items costs only a
        /// tree walk.
        /// </summary>
        public void ReloadActivity()
        {
            ReloadDragDropActivity();
            ReloadColourAndSayActivity();
            ReloadListenAndColourActivity();
            ReloadListenAndTraceActivity();
            ReloadMatchActivity();
            ReloadMemoryGameActivity();
            ReloadTraceAndColourActivity();
            ReloadWordSearchPuzzleActivity();
            ReloadTrueFalseActivity();
            ReloadOnlyTraceActivity();
            ReloadInfoImageActivity();
        }

        /// <summary>
        /// Reveals answers for the kinds listed; ListenAndColour and TraceAndColour items are not
        /// touched here, only by reload.
        /// </summary>
        public void SolveActivity()
        {
            SolveColourAndSayActivity();
            SolveDragDropActivity();
            SolveListenAndTraceActivity();
            SolveMatchActivity();
            SolveMemoryGameActivity();
            SolveTrueFalseActivity();
            SolveWordSearchPuzzleActivity();
            SolveOnlyTraceActivity();
        }

        /// <summary>
        /// The reload activity.
        /// </summary>
        public void ReloadTraceAndColourActivity()
        {
            // The DetailType filter matters because PointAndSay items use the same control type;
            // they are left as they are.
            foreach (var item in CommonHelper.FindVisualChildren<PointAndSayButtonControl>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.TraceAndColour))
            {
                item.SetDefault();
            }
        }

        /// <summary>
        /// The reload activity.
        /// </summary>
        public void ReloadListenAndColourActivity()
        {
            foreach (var item in CommonHelper.FindVisualChildren<ColourShapeButtonControl>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.ListenAndColour))
            {
                // Setting Transparent undoes the colours applied by listenAndColour_MouseDown.
                item.SetBgColor(Brushes.Transparent);
            }
        }

        /// <summary>
        /// The reload activity.
        /// </summary>
        public void ReloadListenAndTraceActivity()
        {
            foreach (var item in CommonHelper.FindVisualChildren<ListenAndTraceButtonControl>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.ListenAndTrace))
            {
                item.SetDefault();
            }
        }

        public void SolveListenAndTraceActivity()
        {
            foreach (var item in CommonHelper.FindVisualChildren<ListenAndTraceButtonControl>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.ListenAndTrace))
            {
                item.SetTracedImage();
            }
        }

        /// <summary>
        /// The reload activity.
        /// </summary>
        public void ReloadColourAndSayActivity()
        {
            // Any Image on the canvas with a non-null Tag is treated as a ColourAndSay picture; in
            // this file only AddImage sets such a Tag.
            foreach (var item in CommonHelper.FindVisualChildren<Image>(canvasActivity))
            {
                if (item.Tag != null)
                {
                    item.Visibility = Visibility.Collapsed;
                }
            }
        }

        /// <summary>
        /// The solve colour and say activity.
        /// </summary>
        public void SolveColourAndSayActivity()
        {
            // Shows every tagged picture at once, the same set that ReloadColourAndSayActivity
            // hides.
            foreach (var item in CommonHelper.FindVisualChildren<Image>(canvasActivity))
            {
                if (item.Tag != null)
                {
                    item.Visibility = Visibility.Visible;
                }
            }
        }

        /// <summary>
        /// The reload activity.
        /// </summary>
        public void ReloadWordSearchPuzzleActivity()
        {
            foreach (var item in CommonHelper.FindVisualChildren<OnlyButtonControl>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.WordSearchPuzzle))
            {
                item.RemoveBg();
            }
        }

        /// <summary>
        /// The solve word find activity.
        /// </summary>
        public void SolveWordSearchPuzzleActivity()
        {
            // The word-search solution is shown by giving every word-search button its background,
            // question buttons included.
            foreach (var item in CommonHelper.FindVisualChildren<OnlyButtonControl>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.WordSearchPuzzle))
            {
                item.AddBg();
            }
        }

        /// <summary>
        /// The reload activity.
        /// </summary>
        public void ReloadTrueFalseActivity()
        {
            foreach (var item in CommonHelper.FindVisualChildren<TrueFalseButtonControl>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.TrueFalse))
            {
                item.SetDefault();
            }
        }

        /// <summary>
        /// The solve true false activity.
        /// </summary>
        public void SolveTrueFalseActivity()
        {
            // Only options flagged IsCorrect are marked; a wrong option the user already picked
            // keeps its state.
            var list = CommonHelper.FindVisualChildren<TrueFalseButtonControl>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.TrueFalse).Where(c => c.ActivityDetail.IsCorrect).ToList();
            foreach (var item in list)
            {
                item.SetCorrect();
            }
        }

        /// <summary>
        /// The solve drag and drop activity.
        /// </summary>
        private void SolveDragDropActivity()
        {
            // The list is split into question and answer sides by IsQuestion before pairing.
            var items = CommonHelper.FindVisualChildren<DragDropButtonContol>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.ListenAndStick).ToList();
            var qItems = items.Where(c => c.ActivityDetail.IsQuestion).ToList();
            var aItems = items.Where(c => !c.ActivityDetail.IsQuestion).ToList();

            // Each unused question receives the first unused answer of its group. An infinite
            // answer is never marked used by SetCorrectCombine, so it can fill several questions
            // in one pass.
            foreach (var questionShape in qItems)
            {
                if (!questionShape.ActivityDetail.IsUsed)
                {
                    var answerShape = aItems.FirstOrDefault(c => c.ActivityDetail.Group == questionShape.ActivityDetail.Group && !c.ActivityDetail.IsUsed);

                    if (answerShape != null)
                    {
                        SetCorrectCombine(answerShape, questionShape);
                    }
                }
            }
        }

        /// <summary>
        /// The reload drag and drop activity.
        /// </summary>
        private void ReloadDragDropActivity()
        {
            //first: reset controls
            var items = CommonHelper.FindVisualChildren<DragDropButtonContol>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.ListenAndStick).ToList();
            // The list is built with ToList first, so removing copies from the canvas does not
            // disturb this loop. Copies made for infinite answers are discarded; originals return
            // to their stored position and size and become usable again.
            for (var i = 0; i < items.Count; i++)
            {
                var answerShape = items[i];
                if (answerShape.IsCopy) // remove copied item
                {
                    canvasActivity.Children.Remove(answerShape);
                    continue;
                }
                Canvas.SetLeft(answerShape, answerShape.InitialPosition.X);
                Canvas.SetTop(answerShape, answerShape.InitialPosition.Y);
                answerShape.Height = answerShape.InitalHegiht;
                answerShape.Width = answerShape.InitialWidth;
                answerShape.ActivityDetail.IsUsed = false;
            }
        }

        /// <summary>
        /// The slove memory game activity.
        /// </summary>
        public void SolveMemoryGameActivity()
        {
            var items = CommonHelper.FindVisualChildren<MemoryGameButtonControl>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.MemoryGame).ToList();
            foreach (var item in items)
            {
                item.Solve();
            }
        }

        /// <summary>
        /// The reload memory game activity.
        /// </summary>
        public void ReloadMemoryGameActivity()
        {
            // The pending card is dropped before the cards reload, so a half-turned pair is
            // forgotten.
            _memoryGameButtonControl = null;
            var items = CommonHelper.FindVisualChildren<MemoryGameButtonControl>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.MemoryGame).ToList();
            foreach (var item in items)
            {
                item.Reload();
            }
        }

        /// <summary>
        /// The solve match activity.
        /// </summary>
        private void SolveMatchActivity()
        {
            // Cancels any half-drawn match, so a later mouse move no longer drags a line end.
            _matchActivityStarted = false;


            var items = CommonHelper.FindVisualChildren<DragDropButtonContol>(canvasActivity)
                .Where(c => c.ActivityDetail.DetailType == ActivityDetailType.TraceAndMatch).ToList();
            // Pairs are formed per Group from the first and last shape in canvas order. A group
            // with one shape gives first equal to last and is skipped, and in a larger group only
            // the two ends are joined.
            var groupList = items.GroupBy(c => c.ActivityDetail.Group).ToList();

            foreach (var item in groupList)
            {
                var first = item.FirstOrDefault();
                var last = item.LastOrDefault();

                if (first != null && last != null && !Equals(first, last) && first.ActivityDetail.Group == last.ActivityDetail.Group && first.ActivityDetail.IsUsed == false && last.ActivityDetail.IsUsed == false)
                {
                    // Each line end is the hole's top-left in canvas coordinates plus half its
                    // width on both axes, which is the centre of a round hole. Example: a hole at
                    // (100, 200) with width 20 gives (110, 210).
                    var width1 = first.EllipseHolePoint.ActualWidth / 2;
                    first.ShowImage();
                    last.ShowImage();
                    var l = first.EllipseHolePoint.TranslatePoint(new Point(0, 0), canvasActivity);

                    Line line = new Line
                    {
                        StrokeStartLineCap = PenLineCap.Round,
                        StrokeEndLineCap = PenLineCap.Round,
                        StrokeThickness = 7,
                        Stroke = new SolidColorBrush(Color.FromRgb(111, 177, 44)),
                        X1 = l.X + width1,
                        Y1 = l.Y + width1

                    };

                    var width2 = last.EllipseHolePoint.ActualWidth / 2;
                    var l1 = last.EllipseHolePoint.TranslatePoint(new Point(0, 0), canvasActivity);
                    // Both ends are marked used, so a second solve, or a later click on either
                    // shape, ignores this pair.
                    first.ActivityDetail.IsUsed = true;
                    last.ActivityDetail.IsUsed = true;
                    line.X2 = l1.X + width2;
                    line.Y2 = l1.Y + width2;

                    canvasActivity.Children.Add(line);

                }
            }
        }

        /// <summary>
        /// The reload match activity.
        /// </summary>
        private void ReloadMatchActivity()
        {
            // Clears the pending-match flag before lines are removed, so no mouse move writes to a
            // removed line.
            _matchActivityStarted = false;

            // Every Line on the canvas is removed, whether drawn by solve, confirmed by the user
            // or half-drawn. The array is taken first so the removals do not disturb enumeration.
            var lineList = CommonHelper.FindVisualChildren<Line>(canvasActivity).ToArray();

            for (var i = 0; i < lineList.Length; i++)
            {
                var item1 = lineList[i];
                canvasActivity.Children.Remove(item1);
            }

            // remove used
            var items = CommonHelper.FindVisualChildren<DragDropButtonContol>(canvasActivity)
                .Where(c => c.ActivityDetail.DetailType == ActivityDetailType.TraceAndMatch).ToList();

            foreach (var item in items)
            {
                // Shapes become unused again and hide their images, so they can be paired anew.
                item.ActivityDetail.IsUsed = false;
                item.HideImage();
            }
        }



        /// <summary>
        /// The solve only trace activity.
        /// </summary>
        private void SolveOnlyTraceActivity()
        {
            // only trace
            var onlyTraceShapes = CommonHelper.FindVisualChildren<DragDropButtonContol>(canvasActivity).Where(c => c.ActivityDetail.DetailType == ActivityDetailType.OnlyTrace).ToList();
            // Solving OnlyTrace just shows every traced image; there is no pairing.
            foreach (var traceShape in onlyTraceShapes)
            {
                traceShape.ShowImage();
            }
        }

        /// <summary>
        /// The reload only trace activity.
        /// </summary>
        private void ReloadOnlyTraceActivity()
        {
            var onlyTraceShapes = CommonHelper.FindVisualChildren<DragDropButtonContol>(canvasActivity)
                .Where(c => c.ActivityDetail.DetailType == ActivityDetailType.OnlyTrace);
            foreach (var traceShape in onlyTraceShapes)
            {
                traceShape.HideImage();
            }
        }

        /// <summary>
        /// Closes every open InfoImage overlay by removing it from the canvas through the shared
        /// close handler.
        /// </summary>
        public void ReloadInfoImageActivity()
        {
            var children = CommonHelper.FindVisualChildren<InfoImage>(canvasActivity);
            foreach (var child in children)
            {
                userControl_userControlClosedEventHandler(child);
            }
        }

        /// <summary>
        /// Judges one True/False click by the IsCorrect flag of the detail in the control's Tag,
        /// and plays the matching sound.
        /// </summary>
        private void CircleButton(object sender, MouseButtonEventArgs e)
        {
            TrueFalseButtonControl trueFalseButtonControl = (TrueFalseButtonControl)sender;
            var trueFalseButton = (ActivityDetail)trueFalseButtonControl.Tag;
            if (trueFalseButton.IsCorrect)
            {
                trueFalseButtonControl.SetCorrect();
                PlayCorrectorWrong(true);
            }
            else
            {
                trueFalseButtonControl.SetWrong();
                PlayCorrectorWrong(false);
                // After a wrong pick, the correct option of the same group is found by Group and
                // IsCorrect and shown; if the group has none, nothing more happens.
                var shape = CommonHelper.FindVisualChildren<TrueFalseButtonControl>(canvasActivity).FirstOrDefault(x => x.ActivityDetail.Group == trueFalseButton.Group && x.ActivityDetail.IsCorrect);
                shape?.SetCorrect();
            }
        }

        /// <summary>
        /// Plays the clip for the clicked item. The sender must be a FrameworkElement whose Tag
        /// holds its ActivityDetail, or the casts below throw.
        /// </summary>
        private void PlaySound(object sender)
        {
            // While the toolbox plays its main track, item clicks are ignored; a click only
            // interrupts a sound that an item started earlier.
            if (_activityToolBox.MediaStatus == MediaStatus.Play && _activityToolBox.ChildSoundPlaying == false)
            {
                return;
            }

            // Playback stops before the checks below, so even an item with no clip range silences
            // the current sound.
            _activityToolBox.ChangePlayerStatus(MediaStatus.Stop);
            var btn = (FrameworkElement)sender;
            var option = (ActivityDetail)btn.Tag;
            var tempDirectory = CommonService.Paths.BookTempFile;
            if (!Directory.Exists(tempDirectory))
            {
                Directory.CreateDirectory(tempDirectory);
            }

            // A detail with its own TrackPath plays that file. Otherwise the StartEndPosition
            // range is played from the activity's shared track, or from alltracks when the
            // activity has no SoundUri.
            if (!string.IsNullOrEmpty(option.TrackPath))
            {
                var tempSoundPath = tempDirectory + "\\" + option.TrackPath + ".mp3";
                // The same extract-once rule as on load applies: an existing temp file is reused,
                // and a missing resource writes nothing.
                if (!File.Exists(tempSoundPath))
                {
                    var ass = new ResourceManager(CommonService.Resources.SoundResource, System.Reflection.Assembly.GetExecutingAssembly()).GetObject(option.TrackPath + ".mp3") as byte[];
                    if (ass != null)
                    {
                        File.WriteAllBytes(tempSoundPath, ass);
                    }
                }
                _activityToolBox.PlayClickSound(option.StartEndPosition, tempSoundPath);
            }
            else
            {
                // Without a TrackPath and without a range there is nothing to play, so the click
                // ends here.
                if (string.IsNullOrEmpty(option.StartEndPosition))
                {
                    return;
                }

                var sound = string.IsNullOrEmpty(_activity.SoundUri) ? "alltracks" : _activity.SoundUri;

                string tempSoundPath = tempDirectory + "\\" + sound + ".mp3";
                if (!File.Exists(tempSoundPath))
                {
                    var ass = new ResourceManager(CommonService.Resources.SoundResource, System.Reflection.Assembly.GetExecutingAssembly()).GetObject(sound + ".mp3") as byte[];
                    if (ass != null)
                    {
                        File.WriteAllBytes(tempSoundPath, ass);
                    }
                }
                _activityToolBox.PlayClickSound(option.StartEndPosition, tempSoundPath);
            }
        }

        /// <summary>
        /// Reveals the ColourAndSay picture tied to the clicked control; the sender's Tag must be
        /// an ActivityDetail.
        /// </summary>
        private void AddNewBackground(object sender)
        {
            var ctrl = (FrameworkElement)sender;
            var detail = ((ActivityDetail)ctrl.Tag);
            // Images are matched to the clicked control by the ActivityDetail in their Tag; if no
            // such image exists, the click changes nothing.
            var background = CommonHelper.FindVisualChildren<Image>(canvasActivity).FirstOrDefault(c => (ActivityDetail)c.Tag == detail);
            if (background != null)
            {
                background.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Opens a full-canvas slide viewer over the page, built from all buttons in the clicked
        /// button's group.
        /// </summary>
        private void OpenImageList(object sender)
        {
            var ctrl = (FrameworkElement)sender;
            var detail = ((ActivityDetail)ctrl.Tag);
            Slide slide = new Slide();
            var btns = CommonHelper.FindVisualChildren<OnlyButtonControl>(canvasActivity);
            PlaySound(sender);

            // Every OnlyButtonControl on the canvas in the clicked one's Group, the clicked one
            // included and whatever its DetailType, adds its ImagePath as a page, in canvas order.
            foreach (var btn in btns)
            {
                if (detail.Group == btn.ActivityDetail.Group)
                {
                    var page = new SingleSlide
                    {
                        Id = btn.ActivityDetail.ImagePath,
                        Image = btn.ActivityDetail.ImagePath
                    };
                    slide.Pages.Add(page);
                }
            }

            // The folder argument comes from the unit number; UnitNo 3 gives
            // Book\Activities\Images\Unit3\. The toolbox's current height is passed as well.
            var imageControl = new ImageList(slide, CommonService.Paths.BaseBookDirectory, detail.ImagePath, string.Format("Book\\Activities\\Images\\Unit{0}\\", _activity.UnitNo), _activityToolBox.ActualHeight);
            // The viewer covers the canvas at its current size and is removed again through
            // SlideClosed.
            imageControl.SlideClosed += userControl_userControlClosedEventHandler;
            imageControl.Width = canvasActivity.ActualWidth;
            imageControl.Height = canvasActivity.ActualHeight;
            canvasActivity.Children.Add(imageControl);
        }

        private void MarkSelectedWord(object sender)
        {
            OnlyButtonControl senderBtn = (OnlyButtonControl)sender;
            // The direct cast above throws for a sender of another type, so this check only
            // catches a null sender.
            if (senderBtn == null)
            {
                return;
            }
            // The first non-question button of the group is highlighted along with the clicked
            // one; if the clicked button is that one, AddBg runs on it twice.
            var oldBtn = CommonHelper.FindVisualChildren<OnlyButtonControl>(canvasActivity).FirstOrDefault(c => c.ActivityDetail.Group == senderBtn.ActivityDetail.Group && !c.ActivityDetail.IsQuestion);
            oldBtn?.AddBg();
            senderBtn.AddBg();
        }

        /// <summary>
        /// Memory game: the first click stores a card, the second click is compared with it.
        /// </summary>
        private void memoryGame_MouseDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                var item = sender as MemoryGameButtonControl;
                if (item == null)
                {
                    return;
                }

                // Cards already matched ignore clicks.
                if (item.ActivityDetail.IsUsed)
                {
                    return;
                }

                // Each valid click flips the card with false, and a failed pair flips both cards
                // with true.
                item.Flip(false);

                if (_memoryGameButtonControl != null)
                {
                    // A pair needs the same Group and two different cards. Clicking the same card
                    // twice fails this test, so that card flips back and the wrong sound plays.
                    if (item.ActivityDetail.Group == _memoryGameButtonControl.ActivityDetail.Group && !Equals(item, _memoryGameButtonControl))
                    {
                        item.ActivityDetail.IsUsed = true;
                        _memoryGameButtonControl.ActivityDetail.IsUsed = true;
                        PlayCorrectorWrong(true);
                    }
                    else
                    {
                        PlayCorrectorWrong(false);
                        item.Flip(true);
                        _memoryGameButtonControl.Flip(true);
                    }
                    // The pending card is cleared after every second pick, right or wrong, so the
                    // next click starts a new pair.
                    _memoryGameButtonControl = null;
                }
                else
                {
                    _memoryGameButtonControl = item;
                }
            }
            catch (Exception ex)
            {
                // Any exception is shown to the user with code E305 instead of escaping the input
                // event.
                CommonService.ShowMessage(ex.Message, "", "E305");
            }
        }

        private void dragAndDrop_MouseUp(object sender, MouseButtonEventArgs e)
        {
            // The release is marked handled at once, even when no drag is active.
            e.Handled = true;
            try
            {
                // Moving is cleared before the null check, so a release always ends
                // drag-following.
                MoveStruct.moving = false;

                if (_draggedShape == null)
                {
                    return;
                }
                _draggedShape.Opacity = 1;
                var items = CommonHelper.FindVisualChildren<DragDropButtonContol>(canvasActivity);
                // Overlap is tested in screen coordinates from PointToScreen and the actual size,
                // so every shape is compared on the same basis.
                var needleCOoordinate = new Rect(_draggedShape.PointToScreen(new Point(0, 0)), new Size(_draggedShape.ActualWidth, _draggedShape.ActualHeight));
                foreach (var item in items)
                {
                    // Targets are only unused shapes on the opposite side: a dragged answer is
                    // tested against questions only.
                    if (Equals(item, _draggedShape) || item.ActivityDetail.IsQuestion == _draggedShape.ActivityDetail.IsQuestion || item.ActivityDetail.IsUsed)
                    {
                        continue;
                    }
                    var dc = new Rect(item.PointToScreen(new Point(0.0, 0.0)), new Size(item.ActualWidth, item.ActualHeight));

                    // The first overlapping target in canvas order decides the result; if nothing
                    // overlaps, the shape stays where it was released.
                    if (needleCOoordinate.IntersectsWith(dc))
                    {
                        if (_draggedShape.ActivityDetail.Group == item.ActivityDetail.Group)
                        {
                            // _draggedShape is always an answer because mouse down refuses
                            // questions, so it is passed as answerShape.
                            SetCorrectCombine(_draggedShape, item);
                            PlayCorrectorWrong(true);
                            _draggedShape = null;

                            break;
                        }

                        PlayCorrectorWrong(false);

                        // The wrong effect goes to the question side: the dragged shape if it is a
                        // question, otherwise the target.
                        if (_draggedShape.ActivityDetail.IsQuestion)
                            _draggedShape.WrongEffect();
                        else
                            item.WrongEffect();
                        // remise la position de depart (simulation surrement)
                        Canvas.SetLeft(_draggedShape, MoveStruct.objectLeft);
                        Canvas.SetTop(_draggedShape, MoveStruct.objectTop);

                        _draggedShape = null;
                        break;
                    }
                }
            }
            catch (Exception ex)
            {
                // Errors while dropping are reported with code E306.
                CommonService.ShowMessage(ex.Message, "", "E306");
            }
        }

        /// <summary>
        /// Starts a ListenAndStick drag: plays the item's clip, dims it and raises it above every
        /// other shape.
        /// </summary>
        private void dragAndDrop_MouseDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                var shape = sender as DragDropButtonContol;

                if (shape == null)
                {
                    return;
                }

                // Used shapes and questions stay put; only unused answers can be dragged.
                if (shape.ActivityDetail.IsUsed || shape.ActivityDetail.IsQuestion)
                {
                    return;
                }

                PlaySound(sender);
                shape.Opacity = 0.7;
                _lastZIndex++;
                Panel.SetZIndex(shape, _lastZIndex);
                MoveStruct.moving = true;
                _draggedShape = shape;
                // Pointer and shape positions are recorded so that moves apply the pointer's
                // offset, and a wrong drop can return the shape to this spot.
                MoveStruct.mouseFirstPosition = e.GetPosition(this);
                MoveStruct.objectLeft = Canvas.GetLeft(shape);
                MoveStruct.objectTop = Canvas.GetTop(shape);
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E305");
            }
        }

        /// <summary>
        /// Follows the pointer only while a drag is active on an unused shape.
        /// </summary>
        private void dragAndDrope_MouseMove(object sender, MouseEventArgs e)
        {
            if (!MoveStruct.moving || _draggedShape == null || _draggedShape.ActivityDetail.IsUsed)
            {
                return;
            }

            var mousePosition = e.GetPosition(this);

            // The shape moves by the pointer's offset since mouse down. Example: start pointer
            // (50, 60), shape left 200 and top 300, pointer now (80, 70) gives left 230, top 310.
            Canvas.SetLeft(_draggedShape, MoveStruct.objectLeft + mousePosition.X - MoveStruct.mouseFirstPosition.X);
            Canvas.SetTop(_draggedShape, MoveStruct.objectTop + mousePosition.Y - MoveStruct.mouseFirstPosition.Y);
        }

        private void listenAndColour_MouseDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                ColourShapeButtonControl item = sender as ColourShapeButtonControl;

                if (item == null) { return; }

                PlaySound(sender);
                // The fill is the colour currently chosen in the app settings palette, so each
                // click recolours the shape.
                item.SetBgColor(AppSettingsModel.SelectedColor.ToBrush());
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E305");
            }
        }

        /// <summary>
        /// OnlyTrace: each press plays the clip and shows the traced image; pressing again only
        /// replays.
        /// </summary>
        private void onlyTraceActivity_MouseDown(object sender, MouseButtonEventArgs e)
        {
            PlaySound(sender);
            (sender as DragDropButtonContol)?.ShowImage();
        }

        private void matchActivity_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // The press is marked handled so it goes no further in the event route.
            e.Handled = true;
            var item = sender as DragDropButtonContol;
            if (item == null)
            {
                return;
            }

            if (item.ActivityDetail.IsUsed)
            {
                return;
            }
            // Half the hole's width, used below to place line ends relative to the hole.
            var width = item.EllipseHolePoint.ActualWidth / 2;
            PlaySound(sender);
            var l = item.EllipseHolePoint.TranslatePoint(new Point(0, 0), canvasActivity);



            // A match is already started, so this click is the second end of the pair.
            if (_matchActivityStarted)
            {
                // Clicking the first shape again cancels the pending line and the pairing.
                if (Equals(item, _firstMatchControl) || item.ActivityDetail.IsUsed)
                {
                    _matchActivityStarted = false;
                    _firstMatchControl = null;
                    canvasActivity.Children.Remove(_line);
                    return;
                }
                item.FrameSolidColorBrush = new SolidColorBrush(Colors.Orange);

                _matchActivityStarted = false;
                SolidColorBrush stroke = new SolidColorBrush(Color.FromRgb(111, 177, 44));
                // A match needs equal Group on both shapes; the line stays green and both shapes
                // become used.
                if (item.ActivityDetail.Group == _firstMatchControl.ActivityDetail.Group)
                {
                    item.ActivityDetail.IsUsed = true;
                    _firstMatchControl.ActivityDetail.IsUsed = true;
                    item.RightEffect();
                    item.ShowImage();
                    _firstMatchControl.ShowImage();
                    // Both matched shapes drop to z-index -2, behind the line's -1, so the line
                    // draws over them.
                    Panel.SetZIndex(item, -2);
                    Panel.SetZIndex(_firstMatchControl, -2);
                    PlayCorrectorWrong(true);
                }
                else
                {
                    // On a mismatch the pending line leaves the canvas; the red stroke and end
                    // point set below go to that detached line.
                    stroke = new SolidColorBrush(Color.FromRgb(244, 44, 44));
                    canvasActivity.Children.Remove(_line);
                    item.WrongEffect();
                    PlayCorrectorWrong(false);
                }

                _line.Stroke = stroke;
                _firstMatchControl = null;
                // The end is the hole's top-left minus half its width. Example: a hole at (300,
                // 150) with width 20 ends the line at (290, 140).
                width *= -1;
                _line.X2 = l.X + width;
                _line.Y2 = l.Y + width;
            }
            else
            {
                if (item.ActivityDetail.IsUsed == false)
                {
                    // First click: a grey line starts at the hole's centre and has zero length
                    // until the pointer moves.
                    _line = new Line()
                    {
                        Effect = new DropShadowEffect()
                        {
                            BlurRadius = 5,
                            Opacity = .5,
                            ShadowDepth = 0
                        },
                        StrokeStartLineCap = PenLineCap.Round,
                        StrokeEndLineCap = PenLineCap.Round,
                        StrokeThickness = 7,
                        Stroke = new SolidColorBrush(Color.FromRgb(150, 150, 150)),

                        X1 = l.X + width,
                        Y1 = l.Y + width
                    };
                    _line.X2 = _line.X1;
                    _line.Y2 = _line.Y1;

                    Panel.SetZIndex(_line, -1);

                    canvasActivity.Children.Add(_line);
                    item.FrameSolidColorBrush = new SolidColorBrush(Colors.Orange);
                    _matchActivityStarted = true;
                    _firstMatchControl = item;
                }
            }
        }

        /// <summary>
        /// Drags the pending line's end with the pointer in canvas coordinates, 5 units up and
        /// left. Example: pointer at (400, 300) puts the end at (395, 295).
        /// </summary>
        private void matchActivity_MouseMove(object sender, MouseEventArgs e)
        {
            if (!_matchActivityStarted)
            {
                return;
            }

            var mousePosition = e.GetPosition(canvasActivity);
            _line.X2 = mousePosition.X - 5;
            _line.Y2 = mousePosition.Y - 5;
        }

        /// <summary>
        /// Shared close handler for overlays: the control that raised the event is taken off the
        /// canvas.
        /// </summary>
        private void userControl_userControlClosedEventHandler(UserControl userControl)
        {
            canvasActivity.Children.Remove(userControl);
        }

        /// <summary>
        /// Adds a hidden ColourAndSay picture tied to its detail through Tag.
        /// </summary>
        private void AddImage(ActivityDetail detail)
        {
            if (string.IsNullOrEmpty(detail.ImagePath))
            {
                return;
            }
            // Pictures are looked up as ImagePath plus .png; a missing path or resource skips the
            // picture silently.
            var imageData = new ResourceManager(CommonService.Resources.ActivitiesImagesResource, System.Reflection.Assembly.GetExecutingAssembly()).GetObject(detail.ImagePath + ".png") as byte[];
            if (imageData == null)
            {
                return;
            }
            var img = ToImage(imageData);
            // Size is pixel size times _coef; a 200-pixel-wide image at 1.35 is 270 wide. No
            // position is set, so it sits at the canvas origin.
            var bg = new Image()
            {
                Source = img,
                Width = img.PixelWidth * _coef,
                Height = img.PixelHeight * _coef,
                Tag = detail
            };
            // Kept behind the controls at z-index -1, and hidden until its button is clicked or
            // the activity is solved.
            Panel.SetZIndex(bg, -1);
            bg.Visibility = Visibility.Collapsed;
            canvasActivity.Children.Add(bg);
        }

        /// <summary>
        /// OnLoad decodes the whole image during EndInit, so returning from inside the using block
        /// is fine after the stream is disposed.
        /// </summary>
        public BitmapImage ToImage(byte[] array)
        {
            using (var ms = new MemoryStream(array))
            {
                var image = new BitmapImage();
                image.BeginInit();
                image.CacheOption = BitmapCacheOption.OnLoad;
                image.StreamSource = ms;
                image.EndInit();
                return image;
            }
        }

        /// <summary>
        /// Opens one centred info overlay for the clicked info button.
        /// </summary>
        private void OpenInfoImage(object sender)
        {
            // The direct cast throws for another sender type, so only a null sender or a missing
            // ImagePath ends the method here.
            var detail = ((OnlyButtonControl)sender)?.ActivityDetail;
            if (detail == null || string.IsNullOrEmpty(detail.ImagePath))
            {
                return;
            }

            // Any open info overlay is closed first, so this method leaves at most one on the
            // canvas.
            ReloadInfoImageActivity();

            // ActivityMappedImagePath plus .png is used as a format string whose placeholder
            // receives the detail's ImagePath.
            var infoImage = new InfoImage(string.Format(_activity.ActivityMappedImagePath + ".png", detail.ImagePath));
            infoImage.ActivityClosed += userControl_userControlClosedEventHandler;
            // Centred by scaled size. Example: canvas width 1000, ImageWidth 400, coef 1.5 gives
            // (1000 - 600) / 2 = 200.
            var left = (canvasActivity.ActualWidth - infoImage.ImageWidth * _coef) / 2;
            var top = (canvasActivity.ActualHeight - infoImage.ImageHeight * _coef) / 2;
            infoImage.Margin = new Thickness(left, top, 0, 0);
            canvasActivity.Children.Add(infoImage);
        }

        private void AnimateButton(object sender, MouseButtonEventArgs e)
        {
            // The direct cast throws for another sender type, so this check only catches a null
            // sender.
            var button = (SoundAndZoomControl)sender;
            if (button == null)
            {
                return;
            }
            var ease = new CircleEase
            {
                EasingMode = EasingMode.EaseOut
            };
            // IsZoomed switches between the two branches. Example: width 100 grows to 120, and the
            // next press shrinks it back to 100 because 120 / 1.2 = 100.
            if (button.IsZoomed)
            {
                var animation1 = new DoubleAnimation(button.Width, button.Width / 1.2, TimeSpan.FromMilliseconds(500)) { EasingFunction = ease };
                // After it completes, an animation holds its end value by default, so the next
                // Width read returns the animated size that the next toggle starts from.
                button.BeginAnimation(FrameworkElement.WidthProperty, animation1);
                var animation2 = new DoubleAnimation(button.Height, button.Height / 1.2, TimeSpan.FromMilliseconds(500)) { EasingFunction = ease };
                button.BeginAnimation(FrameworkElement.HeightProperty, animation2);
                button.IsZoomed = false;

            }
            else
            {
                var animation1 = new DoubleAnimation(button.Width, button.Width * 1.2, TimeSpan.FromMilliseconds(500)) { EasingFunction = ease };
                button.BeginAnimation(FrameworkElement.WidthProperty, animation1);
                var animation2 = new DoubleAnimation(button.Height, button.Height * 1.2, TimeSpan.FromMilliseconds(500)) { EasingFunction = ease };
                button.BeginAnimation(FrameworkElement.HeightProperty, animation2);
                button.IsZoomed = true;
            }
        }

        /// <summary>
        /// Places an answer on its question. Infinite answers leave a copy there and return home;
        /// others move there themselves and both shapes become used.
        /// </summary>
        private void SetCorrectCombine(DragDropButtonContol answerShape, DragDropButtonContol questionShape)
        {
            if (answerShape == null)
            {
                throw new ArgumentNullException("answerShape");
            }
            if (questionShape == null)
            {
                throw new ArgumentNullException("questionShape");
            }

            if (answerShape.ActivityDetail.IsInfinite)
            {
                var copyControl = CopyDragAndDropControl(answerShape);
                copyControl.Width = questionShape.Width;
                copyControl.Height = questionShape.Height;
                // The offsets are zero because the sizes were just made equal, so the copy lands
                // on the question's top-left.
                Canvas.SetTop(copyControl, Canvas.GetTop(questionShape) + (questionShape.Width - copyControl.Width) / 2);
                Canvas.SetLeft(copyControl, Canvas.GetLeft(questionShape) + (questionShape.Height - copyControl.Height) / 2);
                Panel.SetZIndex(copyControl, _lastZIndex);
                canvasActivity.Children.Add(copyControl);

                // The original returns to its start and stays unused, so it can be dragged onto
                // another question.
                Canvas.SetTop(answerShape, answerShape.InitialPosition.Y);
                Canvas.SetLeft(answerShape, answerShape.InitialPosition.X);
                questionShape.ActivityDetail.IsUsed = true;
            }
            else
            {
                // A finite answer takes the question's size and place, and both are marked used so
                // neither takes part again until reload.
                answerShape.Width = questionShape.Width;
                answerShape.Height = questionShape.Height;
                Canvas.SetTop(answerShape, Canvas.GetTop(questionShape) + (questionShape.Width - answerShape.Width) / 2);
                Canvas.SetLeft(answerShape, Canvas.GetLeft(questionShape) + (questionShape.Height - answerShape.Height) / 2);
                Panel.SetZIndex(answerShape, _lastZIndex);
                answerShape.ActivityDetail.IsUsed = true;
                questionShape.ActivityDetail.IsUsed = true;
            }
        }

        /// <summary>
        /// Builds a copy that shares the original's ActivityDetail and InitialPosition; the caller
        /// sets its size and position.
        /// </summary>
        private DragDropButtonContol CopyDragAndDropControl(DragDropButtonContol mainControl)
        {
            var detail = mainControl.ActivityDetail;

            // Because the detail object is shared, flag changes through either control are seen by
            // both. The copy gets no mouse handlers, so it cannot be dragged, and IsCopy lets
            // reload find and remove it.
            return new DragDropButtonContol(detail, true)
            {
                Tag = detail,
                IsCopy = true,
                InitialPosition = mainControl.InitialPosition
            };
        }

        /// <summary>
        /// Raises ActivityClosed when anyone is subscribed; with no subscriber, nothing happens.
        /// </summary>
        protected virtual void OnActivityClosed(UserControl usercontrol)
        {
            ActivityClosed?.Invoke(usercontrol);
        }

        /// <summary>
        /// Plays the correct or wrong resource sound through a new SoundPlayer on each call;
        /// SoundPlayer.Play returns without waiting for the sound to end.
        /// </summary>
        private static void PlayCorrectorWrong(bool isCorrect)
        {
            if (isCorrect)
            {
                var player = new System.Media.SoundPlayer(Properties.Resources.correct);
                player.Play();
            }
            else
            {
                var player = new System.Media.SoundPlayer(Properties.Resources.wrong);
                player.Play();
            }
        }
    }
}
