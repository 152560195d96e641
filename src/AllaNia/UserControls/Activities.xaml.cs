/*
 * Shows a set of book activities one at a time on a shared InkCanvas, with a scaled header above
 * the activity's content. The content is chosen by ActivityType: a UserControl loaded by
 * reflection from an activity DLL, a sound or video player fed from embedded resources, a flash
 * card, or an ActivityDetailControl. The activity list comes either from the caller or from the
 * book's activities for one unit, and its order drives the toolbox's next and previous buttons.
 * Before each move, the ink on the canvas is saved to a per-activity temp file and then restored
 * when that activity is shown again. CloseActivities detaches the toolbox handlers and raises
 * ActivititesClosedEventHandler so the owner can remove the control.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Ink;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Extensions;
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using AllaNia.Core.UserControls;
using Color = System.Windows.Media.Color;
using Image = System.Windows.Controls.Image;
using Timer = System.Windows.Threading.DispatcherTimer;
using AllaNia.Core;

namespace AllaNia.UserControls
{
    /// <summary>
    ///     Interaction logic for Activities.xaml
    /// </summary>
    public partial class Activities
    {
        #region Properties

        /// <summary>
        /// Static and built once from the book directory; GetXamlPage appends
        /// "AllaNia.{SourceProject}.dll" to it.
        /// </summary>
        private static readonly string DllPathBase = CommonService.Paths.BaseBookDirectory + "Book\\Activities\\";

        /// <summary>
        /// Copied from _activityList.Count when the list is set; ShowActivity compares the current
        /// index with ActivityCount - 1 to detect the last activity.
        /// </summary>
        public int ActivityCount;
        public ActivityModel CurrentActivity;
        public UserControl CurrentActivityPage;
        /// <summary>
        /// Stays null in the list-based constructor; only the book-based constructor sets it, and
        /// both LoadActivityInformation overloads read BookActivities from it.
        /// </summary>
        private readonly BookModel _book = null;

        /// <summary>
        /// Its order defines the navigation order and the "n / total" counter; RestartActivities
        /// may replace it with a reordered copy.
        /// </summary>
        private List<ActivityModel> _activityList = new List<ActivityModel>();
        /// <summary>
        /// Set by ShowActivityResult and read by btnClose_Click to decide whether the control may
        /// close.
        /// </summary>
        private bool _activitiesCompleted;

        /// <summary>
        /// Set only when a custom activity is shown; InvokeMethod reflects on it and has nothing to
        /// work with before then.
        /// </summary>
        private Type _activitySrcType;
        private readonly ToolBox _toolBox;
        /// <summary>
        /// The first 16 of the 32 hex digits of a new GUID in "N" format, so each instance writes
        /// its drawings to its own set of files.
        /// </summary>
        private readonly string _tempGuid = Guid.NewGuid().ToString("N").Substring(0, 16);
        private readonly InkCanvas _inkCanvas;
        /// <summary>
        /// Once true, it stays true until RestartActivities, even if the user navigates back;
        /// ShowActivityResult skips its quit prompt while it is true.
        /// </summary>
        private bool _lastActivity;

        #endregion

        #region Root Initialize

        /// <summary>
        /// Takes a ready-made list. The whole body runs inside a try, so a failure such as a null
        /// list shows message A187 and leaves the control without a Loaded handler, which means
        /// nothing is shown.
        /// </summary>
        public Activities(List<ActivityModel> activityList, InkCanvas inkCanvas, ToolBox toolBox,
            ActivityModel selectedActivity = null)
        {
            try
            {
                InitializeComponent();

                _activityList = activityList;
                ActivityCount = _activityList.Count;

                _inkCanvas = inkCanvas;
                _toolBox = toolBox;

                // These three subscriptions are removed again in CloseActivities.
                _toolBox.btnSubBoxNext.Click += btnNextQuestion_Click;
                _toolBox.btnSubBoxPrevious.Click += btnPreviousQuestion_Click;
                _toolBox.btnSubBoxClose.Click += btnClose_Click;

                SetThemeColor();

                _inkCanvas.MouseMove += inkCanvas__MouseMove;
                _inkCanvas.MouseUp += inkCanvas__MouseUp;

                // When selectedActivity is null, the first activity in the list is used.
                CurrentActivity = selectedActivity == null ? _activityList.FirstOrDefault() : _activityList.FirstOrDefault(c =>
                    c.ActivityNo == selectedActivity.ActivityNo &&
                    c.LessonNo == selectedActivity.LessonNo &&
                    c.UnitNo == selectedActivity.UnitNo);

                // ShowActivity is deferred to Loaded because its scaling reads the canvas's
                // ActualWidth and ActualHeight.
                Loaded += Activities_Loaded;
            }
            catch (Exception error)
            {
                CommonService.ShowMessage(error.Message, "", "A187");
            }
        }

        /// <summary>
        /// Builds the list from the book through LoadActivityInformation(ActivityModel). Unlike the
        /// other constructor, nothing here is caught, so the "Activity Not Found!" exception
        /// reaches the caller after the control has already closed itself.
        /// </summary>
        public Activities(ActivityModel activityModel, BookModel book, InkCanvas inkCanvas, ToolBox toolBox)
        {
            InitializeComponent();

            _book = book;
            _toolBox = toolBox;

            _inkCanvas = inkCanvas;

            _toolBox.btnSubBoxNext.Click += btnNextQuestion_Click;
            _toolBox.btnSubBoxPrevious.Click += btnPreviousQuestion_Click;
            _toolBox.btnSubBoxClose.Click += btnClose_Click;

            SetThemeColor();

            _inkCanvas.MouseMove += inkCanvas__MouseMove;
            _inkCanvas.MouseUp += inkCanvas__MouseUp;

            // Both a load failure and a missing current activity close the control and throw.
            // CloseActivities skips the page number when CurrentActivity is null.
            if (!LoadActivityInformation(activityModel) || CurrentActivity == null)
            {
                CloseActivities();
                throw new Exception("Activity Not Found!");
            }

            Loaded += Activities_Loaded;
        }

        private void Activities_Loaded(object sender, RoutedEventArgs e)
        {
            ShowActivity();

            if (_toolBox != null)
            {
                // The Ileri2 and Geri2 handlers are attached once per instance and are detached in
                // CloseActivities. CommonService.ActivityIsShowing controls whether they act.
                _toolBox.txtSayfaNow.FontSize = 11;

                // Removing before adding means a repeated Loaded event does not leave two
                // subscriptions on the same button.
                _toolBox.btnIleri2.Click -= btnIleri2_Click;
                _toolBox.btnGeri2.Click -= btnGeri2_Click;
                _toolBox.btnIleri2.Click += btnIleri2_Click;
                _toolBox.btnGeri2.Click += btnGeri2_Click;
            }

            // Repeats the background set on brdSubTools by SetThemeColor in the constructor.
            AppSettingsModel.SetBg(brdSubTools);
        }

        #endregion

        #region Root Events

        /// <summary>
        /// Raised only by CloseActivities, with this control as the argument.
        /// </summary>
        public event CloseObjectEventDelegate ActivititesClosedEventHandler;

        #endregion

        #region Move Image vars

        /// <summary>
        /// Drag state for an image on the canvas. The fields are static, so every Activities
        /// instance shares a single drag.
        /// </summary>
        private struct Move
        {
            public static bool IsMoving;
            public static Point ImageFirstPosition;

            public static Point MouseFirstPosition;

            public static Image ImageControl;
        }

        #endregion

        #region Move Images Events

        public delegate void ActivityInfoClicked(
            ActivityModel soruInfo, Activities activityControl);

        /// <summary>
        /// Raised when the activity header is clicked, with the current activity and this control.
        /// </summary>
        public event ActivityInfoClicked QuestionInfoClickedEventHandler;

        /// <summary>
        /// Raised by btnClose_Click; whether a handler is attached changes whether closing waits
        /// for ShowActivityResult.
        /// </summary>
        public event ActivityInfoClicked AnswerImageClickedEventHandler;

        /// <summary>
        /// Releasing the mouse ends any drag and drops the reference to the dragged image.
        /// </summary>
        private void inkCanvas__MouseUp(object sender, MouseButtonEventArgs e)
        {
            Move.IsMoving = false;
            Move.ImageControl = null;
        }

        /// <summary>
        /// While a drag is active, the image follows the mouse by the distance the mouse has moved
        /// since the drag began.
        /// </summary>
        private void inkCanvas__MouseMove(object sender, MouseEventArgs e)
        {
            if (!Move.IsMoving) return;

            var mousePosition = e.GetPosition(_inkCanvas);

            // Example: an image first at (100, 50), a press at (200, 200) and a mouse now at (230,
            // 180) give Left 130 and Top 30.
            InkCanvas.SetLeft(Move.ImageControl,
                Move.ImageFirstPosition.X + mousePosition.X - Move.MouseFirstPosition.X);

            InkCanvas.SetTop(Move.ImageControl,
                Move.ImageFirstPosition.Y + mousePosition.Y - Move.MouseFirstPosition.Y);
        }

        #endregion

        #region Activity Show

        /// <summary>
        /// Both toolbox handlers do nothing unless CommonService.ActivityIsShowing is true.
        /// </summary>
        private void btnGeri2_Click(object sender, RoutedEventArgs e)
        {
            if (!CommonService.ActivityIsShowing) return;
            GotoPreviousActivity();
        }

        private void btnIleri2_Click(object sender, RoutedEventArgs e)
        {
            if (!CommonService.ActivityIsShowing) return;
            GotoNextActivity();
        }

        /// <summary>
        /// Rebuilds the canvas for CurrentActivity: it clears the children, updates the page text,
        /// adds a scaled header, adds content by type, and restores saved ink. A failure inside the
        /// type switch closes the whole control and rethrows with the title; the outer catch then
        /// shows it as message E251.
        /// </summary>
        private void ShowActivity()
        {
            try
            {
                if (_activityList == null) return;

                // Removes the previous header and content; strokes are handled separately by
                // SavePageDrawings and GetPageDrawings.
                _inkCanvas.Children?.Clear();

                // Page text is the type description, then a new line, then the position. For
                // example, the third of eight activities shows "3 / 8". An activity not found in
                // the list by == shows "0 / 8".
                if (_activityList != null)
                    _toolBox?.SetPageNo(
                        $"{EnumHelper<ActivityType>.GetDescription(CurrentActivity.ActivityType)}\n{_activityList.FindIndex(a => a == CurrentActivity) + 1} / {_activityList.Count}");

                if (_activityList.FindIndex(a => a == CurrentActivity) == ActivityCount - 1) _lastActivity = true;

                // Example with unit 3: an empty Subject gives "UNIT 3"; "UNIT 3 Animals" is kept
                // as is; "Animals" becomes "UNIT 3 | Animals".
                var subject = !string.IsNullOrEmpty(CurrentActivity.Subject)
                    ? CurrentActivity.Subject.Contains($"UNIT {CurrentActivity.UnitNo}")
                        ? CurrentActivity.Subject
                        : $"UNIT {CurrentActivity.UnitNo} | {CurrentActivity.Subject}"
                    : $"UNIT {CurrentActivity.UnitNo}";

                var activityHeader = new ActivityHeader
                {
                    txtUnitName = {Text = subject},
                    txtActivityName = {Text = CurrentActivity.SubSubject},
                    txtActivityInfo = {Text = CurrentActivity.Title},
                    brdHeader = {Background = CurrentActivity.HeaderColor.ToBrush()}
                };

                activityHeader.txtActivityInfo.Visibility = string.IsNullOrEmpty(activityHeader.txtActivityInfo.Text)
                    ? Visibility.Collapsed
                    : Visibility.Visible;
                // The header opens the activity's information (subject, title, page in the book).
                activityHeader.MouseLeftButtonUp += (s, e) => QuestionInfoClickedEventHandler?.Invoke(CurrentActivity, this);

                var actualWidth = activityHeader.Width;
                var actualHeight = activityHeader.Height;

                // The smaller of the two ratios makes the element fit the canvas in both
                // directions while keeping its aspect ratio. For example, a 1920 × 100 header on a
                // 1280 × 720 canvas gets min(0.667, 7.2) = 0.667 and becomes about 1280 × 66.7.
                var scaleFactor = Math.Min(_inkCanvas.ActualWidth / actualWidth, _inkCanvas.ActualHeight / actualHeight);

                activityHeader.Width = Math.Min(actualWidth * scaleFactor, _inkCanvas.ActualWidth);
                activityHeader.Height = Math.Min(actualHeight * scaleFactor, _inkCanvas.ActualHeight);

                _inkCanvas.Children?.Add(activityHeader);

                // Recorded here because OpenSoundPlayer, OpenVideoPlayer and OpenFlashCard size
                // their players from these values rather than from the canvas.
                AppSettingsModel.ScreenWidth = _inkCanvas.ActualWidth;
                AppSettingsModel.ScreenHeight = _inkCanvas.ActualHeight;

                try
                {
                    // PosterActivity and DynamicActivity share the same control. Any other type
                    // throws, which the catch below turns into a closed control and an error
                    // message.
                    switch (CurrentActivity.ActivityType)
                    {
                        case ActivityType.CustomActivity:

                            OpenCustomActivity(activityHeader.Height);
                            break;

                        case ActivityType.Sound:

                            OpenSoundPlayer(activityHeader.Height);
                            break;

                        case ActivityType.Video:

                            OpenVideoPlayer(activityHeader.Height);
                            break;

                        case ActivityType.PosterActivity:
                        case ActivityType.DynamicActivity:

                            OpenDynamicActivity(activityHeader.Height);
                            break;
                        case ActivityType.FlashCard:

                            OpenFlashCard(activityHeader.Height);
                            break;


                        default:
                            throw new ArgumentOutOfRangeException();
                    }

                    // Runs after the content is added so the ink saved for this activity is drawn
                    // over it.
                    GetPageDrawings();
                }
                catch (Exception)
                {
                    CloseActivities();
                    throw new Exception($"Activity Not Found!\n{CurrentActivity.Title}");
                }
            }
            catch (Exception error)
            {
                CommonService.ShowMessage(error.Message, "", "E251");
            }
        }

        #endregion

        #region Activity Show Methods

        /// <summary>
        /// Loads the page type named from unit, lesson and activity numbers, records its type for
        /// InvokeMethod, then scales it like the header and places it below the header. Errors are
        /// not caught here and go to ShowActivity.
        /// </summary>
        private void OpenCustomActivity(double headerHeight)
        {
            var dllName = $"AllaNia.{CurrentActivity.SourceProject}";
            // The type name is built as U{unit}L{lesson}E{activity}, for example U3L2E5.
            // GetXamlPage looks for that simple class name in AllaNia.{SourceProject}.dll under
            // DllPathBase.
            var activityName = $"U{CurrentActivity.UnitNo}L{CurrentActivity.LessonNo}E{CurrentActivity.ActivityNo}";

            CurrentActivityPage = GetXamlPage(dllName, activityName);
            // The runtime type of the loaded page, which InvokeMethod later uses to create fresh
            // instances.
            _activitySrcType = CurrentActivityPage.DependencyObjectType.SystemType;

            var actualWidth = CurrentActivityPage.Width;
            var actualHeight = CurrentActivityPage.Height;

            var scaleFactor = Math.Min(_inkCanvas.ActualWidth / actualWidth, _inkCanvas.ActualHeight / actualHeight);

            CurrentActivityPage.Width = Math.Min(actualWidth * scaleFactor, _inkCanvas.ActualWidth);
            CurrentActivityPage.Height = Math.Min(actualHeight * scaleFactor, _inkCanvas.ActualHeight);

            InkCanvas.SetTop(CurrentActivityPage, headerHeight);

            _inkCanvas.Children?.Add(CurrentActivityPage);
        }

        /// <summary>
        /// Extracts the activity's mp3 from the sound resource set into BookTempFile and shows a
        /// SoundPlayer for it below the header, over the activity's background image. A missing mp3
        /// or any other error shows message E563 and closes the whole control.
        /// </summary>
        private void OpenSoundPlayer(double headerHeight)
        {
            try
            {
                var savePath = @CommonService.Paths.BookTempFile;

                if (!Directory.Exists(savePath)) Directory.CreateDirectory(savePath);

                var soundUri = savePath + "\\" + CurrentActivity.SoundUri + ".mp3";
                var resources = new ResourceManager(CommonService.Resources.SoundResource, Assembly.GetExecutingAssembly());
                var audioBytes = resources.GetObject(CurrentActivity.SoundUri + ".mp3") as byte[];
                if (audioBytes != null)
                    File.WriteAllBytes(soundUri, audioBytes);
                else
                    throw new Exception($"Sound Not Found.\n{CurrentActivity.SoundUri}.mp3");

                // The subtitle is optional; when present it is written next to the audio under the
                // same base name, and when absent nothing is written.
                var subtitleBytes = resources.GetObject(CurrentActivity.SoundUri + ".srt") as byte[];
                if (subtitleBytes != null)
                    File.WriteAllBytes(savePath + "\\" + CurrentActivity.SoundUri + ".srt", subtitleBytes);

                // GetBg returns null when the image file is missing, which leaves the brush
                // without an image. CloseActivities resets this background to null.
                var imgBrush = new ImageBrush {ImageSource = GetBg()};
                _inkCanvas.Background = imgBrush;

                var userControl = new SoundPlayer(soundUri, true);
                // Closing the player closes the whole activity set, not just this activity.
                userControl.SoundPlayerClosedEventHandler += userControl_userControlClosedEventHandler;
                userControl.StartEndPosition = CurrentActivity.StartEndPosition;
                userControl.Width = AppSettingsModel.ScreenWidth;
                userControl.Height = AppSettingsModel.ScreenHeight - headerHeight;

                InkCanvas.SetTop(userControl, headerHeight);

                _inkCanvas.Children?.Add(userControl);
            }
            catch (Exception error)
            {
                CommonService.ShowMessage(error.Message, "", "E563");
                CloseActivities();
            }
        }
        
        /// <summary>
        /// ActivityMappedImagePath is used as a composite format string whose {0} receives
        /// ActivityBacground. For example, "C:\img\{0}.png" with "bg1" gives "C:\img\bg1.png".
        /// Returns null when that file does not exist.
        /// </summary>
        public BitmapImage GetBg()
        {
            var path = string.Format(CurrentActivity.ActivityMappedImagePath, CurrentActivity.ActivityBacground);
            if (!File.Exists(path))
            {
                return null;
            }

            return new BitmapImage(new Uri(path));

        }

        /// <summary>
        /// Sized from the recorded screen size minus the header height. Errors show message E563
        /// and close the control.
        /// </summary>
        private void OpenFlashCard(double headerHeight)
        {
            try
            {
                var flashCard = new FlashCard(CurrentActivity.FlashCardImage, false, null)
                {
                    Width = AppSettingsModel.ScreenWidth,
                    Height = AppSettingsModel.ScreenHeight - headerHeight
                };

                flashCard.FlashCardClosedEventHandler += userControl_userControlClosedEventHandler;

                InkCanvas.SetTop(flashCard, headerHeight);

                _inkCanvas.Children.Add(flashCard);
            }
            catch (Exception error)
            {
                CommonService.ShowMessage(error.Message, "", "E563");
                CloseActivities();
            }
        }

        /// <summary>
        /// Tries "&lt;ActivityVideo&gt;.mp4" first, then ".mov", in the video resource set. The
        /// extension that is found is kept so the extracted file gets the matching name. Errors are
        /// shown, but the control stays open with only its header.
        /// </summary>
        private void OpenVideoPlayer(double headerHeight)
        {
            try
            {
                var resources = new ResourceManager(CommonService.Resources.VideoResource, Assembly.GetExecutingAssembly());
                
                var extension = ".mp4";
                var videoBytes = resources.GetObject(CurrentActivity.ActivityVideo + ".mp4") as byte[];
                if(videoBytes == null)
                {
                    extension = ".mov";
                    videoBytes = resources.GetObject(CurrentActivity.ActivityVideo + ".mov") as byte[];
                    if (videoBytes == null)
                        throw new Exception($"Video Not Found!\n{CurrentActivity.ActivityVideo}");
                }
                
                var savePath = @CommonService.Paths.BookTempFile;

                if (!Directory.Exists(savePath)) Directory.CreateDirectory(savePath);

                var videoUri = savePath + "\\" + CurrentActivity.ActivityVideo + extension;
                
                File.WriteAllBytes(videoUri, videoBytes);
                
                byte[] data;
                // An optional .srt with the same base name is extracted beside the video when the
                // resources contain one.
                var subtitlePath = savePath + "\\" + CurrentActivity.ActivityVideo + ".srt";
                data = resources.GetObject(CurrentActivity.ActivityVideo + ".srt") as byte[];
                if (data != null)
                    File.WriteAllBytes(subtitlePath, data);

                var userControl = new VideoPlayer(videoUri, false);
                userControl.VideoPlayerClosedEventHandler += userControl_userControlClosedEventHandler;
                userControl.Width = AppSettingsModel.ScreenWidth;
                userControl.Height = AppSettingsModel.ScreenHeight - headerHeight;

                InkCanvas.SetTop(userControl, headerHeight);

                _inkCanvas.Children.Add(userControl);
            }
            catch (Exception error)
            {
                CommonService.ShowError(error.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// Builds the control from the activity model and scales it like the header. Errors are
        /// shown, but the control is not closed.
        /// </summary>
        private void OpenDynamicActivity(double headerHeight)
        {
            try
            {
                var userControl = new ActivityDetailControl(CurrentActivity);

                // The control's close event ends the whole activity set.
                userControl.ActivityClosed += userControl_userControlClosedEventHandler;

                var actualWidth = userControl.Width;
                var actualHeight = userControl.Height;

                var scaleFactor = Math.Min(_inkCanvas.ActualWidth / actualWidth, _inkCanvas.ActualHeight / actualHeight);

                userControl.Width = Math.Min(actualWidth * scaleFactor, _inkCanvas.ActualWidth);
                userControl.Height = Math.Min(actualHeight * scaleFactor, _inkCanvas.ActualHeight);

                InkCanvas.SetTop(userControl, headerHeight);

                _inkCanvas.Children.Add(userControl);
            }
            catch (Exception error)
            {
                CommonService.ShowError(error.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        #endregion

        #region Activity Show Methods

        /// <summary>
        /// Matches on the simple type name, ignoring namespaces, and creates the first match with
        /// its parameterless constructor. Any failure, such as a missing DLL, an absent type or a
        /// throwing constructor, is rethrown as "Activity Not Found!" followed by the name. A
        /// matching type that is not a UserControl yields null.
        /// </summary>
        private UserControl GetXamlPage(string dllName, string activityName)
        {
            try
            {
                var assembly = Assembly.LoadFile(DllPathBase + dllName + ".dll");
                var typeName = activityName;
                var types = assembly.GetTypes();

                if (types.All(c => c.Name != typeName))
                    throw new Exception($"Activity Not Found!\n{activityName}");

                return (from t in types where t.Name == typeName select Activator.CreateInstance(t) as UserControl)
                    .FirstOrDefault();
            }
            catch (Exception)
            {
                throw new Exception($"Activity Not Found!\n{activityName}");
            }
        }

        #endregion

        #region Activity Tempalte Logic

        /// <summary>
        /// Reads Ink Serialized Format strokes from the activity's file. Any failure, including a
        /// missing file, is ignored; after navigation the canvas then stays empty, because
        /// SavePageDrawings cleared it.
        /// </summary>
        private void GetPageDrawings()
        {
            try
            {
                using (var isf = new FileStream(GetPageDrawingKey(), FileMode.Open, FileAccess.Read))
                {
                    _inkCanvas.Strokes = new StrokeCollection(isf);
                }
            }
            catch (Exception)
            {
                // ignored
            }
        }


        /// <summary>
        /// Must run before CurrentActivity changes, since the file name is built from it. It
        /// overwrites the file for the activity being left, then clears the canvas so the next
        /// activity starts blank.
        /// </summary>
        private void SavePageDrawings()
        {
            try
            {
                if (_inkCanvas.Strokes == null) return;

                using (var isf = new FileStream(GetPageDrawingKey(), FileMode.Create, FileAccess.Write))
                {
                    _inkCanvas.Strokes.Save(isf);
                }

                _inkCanvas.Strokes.Clear();
            }
            catch (Exception error)
            {
                CommonService.ShowMessage(error.Message, "", "E248");
            }
        }

        /// <summary>
        /// Example: unit 3, lesson 2, activity 5 gives TempDirectory + SessionKey + the instance's
        /// 16-hex-digit id + "_3_2_5.drw".
        /// </summary>
        private string GetPageDrawingKey()
        {
            return CommonService.Paths.TempDirectory + CommonService.SessionKey + _tempGuid + "_" +
                   CurrentActivity.UnitNo + "_" + CurrentActivity.LessonNo + "_" + CurrentActivity.ActivityNo + ".drw";
        }
      
        private void OpenScreenKeyboard()
        {
            ScreenKeyboardHelper.Open();
        }

        #endregion

        #region Activities View Logic

        /// <summary>
        /// Clears ink, assigns new random keys, marks activities unanswered and resets both flags.
        /// It then reshows CurrentActivity, which is not moved to the first entry, so after a
        /// shuffle its counter position can change.
        /// </summary>
        private void RestartActivities(bool shuffleQuestions)
        {
            try
            {
                if (_activityList == null) return;

                _inkCanvas.Strokes?.Clear();

                ResetStudentAnswer();

                _activitiesCompleted = false;
                _lastActivity = false;

                // OrderBy is stable, so activities with equal keys keep their previous relative
                // order.
                if (shuffleQuestions)
                    _activityList = _activityList.OrderBy(x => x.RandomKey).ToList();

                ShowActivity();
            }
            catch (Exception error)
            {
                CommonService.ShowMessage(error.Message, "", "E252");
            }
        }

        /// <summary>
        /// Gives each activity a key in 0–999999 from one new Random per call.
        /// </summary>
        private void ResetStudentAnswer()
        {
            if (_activityList == null) return;

            var random = new Random();

            foreach (var activity in _activityList)
            {
                activity.RandomKey = random.Next(0, 1000000);
                activity.IsAnswered = false;
            }
        }

        #endregion

        #region Theme Color Select

        private void SetThemeColor()
        {
            AppSettingsModel.SetBg(brdSubTools);
        }

        #endregion Theme Color Select

        #region Get Activity Information

        /// <summary>
        /// Takes every activity of the source's unit in book order. Returns true even when none
        /// matches the lesson and activity numbers, leaving CurrentActivity null. An empty book
        /// list shows the error and returns false.
        /// </summary>
        private bool LoadActivityInformation(ActivitySource activitySource)
        {
            try
            {
                if (_book.BookActivities == null || _book.BookActivities.Count == 0)
                    throw new Exception("Activity Not Found!");

                var activityModels = _book.BookActivities.Where(x => x.UnitNo == activitySource.UnitNo);

                _activityList = activityModels.ToList();

                ActivityCount = _activityList.Count;

                CurrentActivity = _activityList.FirstOrDefault(c =>
                    c.ActivityNo == activitySource.ActivityNo &&
                    c.LessonNo == activitySource.LessonNo &&
                    c.UnitNo == activitySource.UnitNo);

                return true;
            }
            catch (Exception error)
            {
                CommonService.ShowError(error.Message, "Hata", "ACT", MessageBoxButton.OK, MessageBoxImage.Exclamation);
                return false;
            }
        }

        /// <summary>
        /// Keeps only Video, CustomActivity, DynamicActivity and Sound activities of the unit,
        /// sorted by lesson then activity number. CurrentActivity is the passed model itself, so
        /// the counter and navigation rely on it being found in this list with ==.
        /// </summary>
        private bool LoadActivityInformation(ActivityModel activityModel)
        {
            try
            {
                if (_book.BookActivities == null || _book.BookActivities.Count == 0)
                    throw new Exception("Activity Not Found!");

                var activityModels = _book.BookActivities.Where(c => c.UnitNo == activityModel.UnitNo && (
                    c.ActivityType == ActivityType.Video ||
                    c.ActivityType == ActivityType.CustomActivity ||
                    c.ActivityType == ActivityType.DynamicActivity ||
                    c.ActivityType == ActivityType.Sound));

                _activityList = activityModels.OrderBy(c => c.LessonNo).ThenBy(c => c.ActivityNo).ToList();

                ActivityCount = _activityList.Count;

                CurrentActivity = activityModel;

                return true;
            }
            catch (Exception error)
            {
                CommonService.ShowError(error.Message, "Hata", "ACT", MessageBoxButton.OK, MessageBoxImage.Exclamation);
                return false;
            }

        }
        #endregion

        #region Show Result

        /// <summary>
        /// Because _lastActivity remains true after the last activity has been shown once, going
        /// back afterwards still skips the prompt.
        /// </summary>
        public void ShowActivityResult()
        {

            // When the user says No to the quit prompt, the method returns before the flag is set.
            if (!_lastActivity)
                if (CommonService.ShowMessage("Are you sure want to quit activities?", "AllaNia",
                        MessageBoxButton.YesNo,
                        MessageBoxImage.Question) == MessageBoxResult.No)
                    return;

            _activitiesCompleted = true;
        }
        #endregion

        #region Events
        /// <summary>
        /// Closing asks for the activities' result first (ShowActivityResult, through the owner's
        /// AnswerImageClickedEventHandler); a No to its quit question keeps them open.
        /// </summary>
        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            // Records the page before the owner's handler runs. Without a handler the control
            // closes at once.
            MainWindow.TmpPageNo = CurrentActivity.Page;

            AnswerImageClickedEventHandler?.Invoke(CurrentActivity, this);
            if (AnswerImageClickedEventHandler != null && !_activitiesCompleted)
                return;

            CloseActivities();
        }

        /// <summary>
        /// Removes the finished player before closing; CloseActivities records the same page again.
        /// </summary>
        private void userControl_userControlClosedEventHandler(UserControl userControl)
        {
            _inkCanvas.Children.Remove(userControl);

            MainWindow.TmpPageNo = CurrentActivity.Page;

            CloseActivities();
        }

        public void btnNextQuestion_Click(object sender, RoutedEventArgs e)
        {
            GotoNextActivity();
        }

        public void btnPreviousQuestion_Click(object sender, RoutedEventArgs e)
        {
            GotoPreviousActivity();
        }

        /// <summary>
        /// Records the current page when there is one and detaches all five toolbox handlers.
        /// Removing a handler that was never attached has no effect. It then drops the sound
        /// background and lets the owner remove this control.
        /// </summary>
        public void CloseActivities()
        {
            if (CurrentActivity != null)
                MainWindow.TmpPageNo = CurrentActivity.Page;

            _toolBox.btnIleri2.Click -= btnIleri2_Click;
            _toolBox.btnGeri2.Click -= btnGeri2_Click;
            _toolBox.btnSubBoxNext.Click -= btnNextQuestion_Click;
            _toolBox.btnSubBoxPrevious.Click -= btnPreviousQuestion_Click;
            _toolBox.btnSubBoxClose.Click -= btnClose_Click;

            _inkCanvas.Background = null;

            ActivititesClosedEventHandler?.Invoke(this);
        }

        /// <summary>
        /// FindLast with an always-true predicate returns the last entry, so the call stops at the
        /// end of the list. Errors are shown as message E374.
        /// </summary>
        private void GotoNextActivity()
        {
            try
            {
                if (_activityList.FindLast(c => true) == CurrentActivity)
                    return;

                SavePageDrawings();

                // Example: at index 2 of five entries, the next shown is index 3.
                CurrentActivity = _activityList[_activityList.FindIndex(a => a == CurrentActivity) + 1];
                ShowActivity();
            }
            catch (Exception error)
            {
                CommonService.ShowMessage(error.Message, "", "E374");
            }
        }

        private void GotoPreviousActivity()
        {
            try
            {
                // First() throws on an empty list; that exception and an index below zero both end
                // in message E375.
                if (_activityList.First() == CurrentActivity)
                    return;

                SavePageDrawings();

                CurrentActivity = _activityList[_activityList.FindIndex(a => a == CurrentActivity) - 1];

                ShowActivity();
            }
            catch (Exception error)
            {
                CommonService.ShowMessage(error.Message, "", "E375");
            }
        }

        #endregion

        #region Invoke for activity object

        /// <summary>
        /// GetMethod finds a public method by name on the custom page's type. Each call creates a
        /// new instance with Activator, not the displayed CurrentActivityPage. A method with no
        /// parameters is invoked with null; otherwise parametersArray is passed as given. Returns
        /// the method's result, which is null for void methods, or null when no such method exists.
        /// </summary>
        public object InvokeMethod(string methodName, object[] parametersArray= null)
        {
            var methodInfo = _activitySrcType.GetMethod(methodName);
            if (methodInfo != null)
            {
                var methodParams = methodInfo.GetParameters();
                var instance = Activator.CreateInstance(_activitySrcType);
                if (methodParams.Length == 0)
                    return methodInfo.Invoke(instance, null);
                return methodInfo.Invoke(instance, parametersArray);
            }

            return null;
        }
        #endregion
    }
}
