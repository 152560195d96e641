/*
 * Hosts a WPF drawing palette that shows one of two layouts, a free box (grdCerceve) or a bar
 * (grdSubBox), chosen by SubToolBox. Its buttons open small popup panels (colour and thickness,
 * eraser size, shapes, page picker, numeric keyboard, settings) through SetSubTool. Two static
 * fields record which panel each side holds, so pressing the same button again closes it. Choices
 * made in a panel are passed on through this control's own events. Pointer enter and leave
 * handlers restore full opacity or start a one-shot fade timer, and the mouse handlers drag the
 * unpinned box with a TranslateTransform.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Timers;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Forms;
using System.Windows.Input;
using System.Windows.Interop;
using System.Windows.Media;
using System.Windows.Media.Effects;
using System.Windows.Media.Imaging;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;
using AllaNia.Core.Properties;
using AllaNia.Core.Services;
using AllaNia.Core.UserControls;
using AllaNia.UserControls;
using AllaNia.Core.UserControls;
using Application = System.Windows.Application;
using Brushes = System.Windows.Media.Brushes;
using Color = System.Windows.Media.Color;
using HorizontalAlignment = System.Windows.HorizontalAlignment;
using Path = System.IO.Path;
using Rectangle = System.Windows.Shapes.Rectangle;
using LeftRightAlignment = System.Windows.Forms.LeftRightAlignment;
using Timer = System.Windows.Forms.Timer;

namespace AllaNia
{
    public partial class ToolBox : INotifyPropertyChanged
    {
        #region Events ve Delegateler
        /// <summary>
        /// The eraser-size panel takes this event's current handler list when it is built, so only
        /// handlers subscribed before that panel opens are called by its clear-all action.
        /// </summary>
        public event VoidMethodDelegate ClearDrawingsEventHandler;
        public event VoidMethodDelegate PenToolSelected;
        public event VoidMethodDelegate EraserToolSelected;
        public event VoidMethodDelegate SmartEraserToolSelected;
        /// <summary>
        /// Raised with the page number picked in the page-select panel; the right-side panel is
        /// closed right after.
        /// </summary>
        public event PageNoEntered AddNoteEventHandler;
        public event VoidMethodDelegate UndoDrawingEventHandler;
        public event VoidMethodDelegate RedoDrawingEventHandler;
        public event VoidMethodDelegate AddEmptyPageEventHandler;

        /// <summary>
        /// Raised after the bar's shapes button toggles the shapes panel, whether that click opened
        /// the panel or closed it.
        /// </summary>
        public event VoidMethodDelegate ShapesToolSelected;
        /// <summary>
        /// Relays the shapes panel's own change event, which carries no argument.
        /// </summary>
        public event VoidMethodDelegate ShapeChangedEventHandler;
        /// <summary>
        /// Raised with the number typed on the numeric keyboard panel; both popup slots are cleared
        /// right after.
        /// </summary>
        public event PageNoEntered PageNoEneterdEventHandler;
        /// <summary>
        /// Relays the colour picked in whichever colour and thickness panel is open.
        /// </summary>
        public event ColorSelected ColorSelectedEventHandler;
        /// <summary>
        /// Relays the thickness picked in whichever colour and thickness panel is open.
        /// </summary>
        public event ThichknessSelected ThicknessSelectedEventHandler;
        /// <summary>
        /// Relays the eraser-size panel's selection event, which carries no argument.
        /// </summary>
        public event VoidMethodDelegate EraserSizeSelectedEventHandler;
        /// <summary>
        /// Raised with no argument by all three page-layout grids in the settings panel, so the
        /// event alone does not tell which layout was picked.
        /// </summary>
        public event SayfaGoruntuleme PageDisplayTypeEventHandler;
        #endregion
        #region Fieldlar
        /// <summary>
        /// Backs AlternativeDirectiveKeysOpen; write it through the property so the two arrow-key
        /// stacks are swapped with it.
        /// </summary>
        private bool _alternativeDirectiveKeysOpen;
        /// <summary>
        /// Backs MiniToolBox; the setter hides or shows every element in grdTools tagged "hide".
        /// </summary>
        private bool _miniToolBox;
        /// <summary>
        /// Backs ToolBoxPinned; while true, the box cannot be dragged.
        /// </summary>
        private bool _toolBoxPinned;
        /// <summary>
        /// The constructor writes this field directly without calling SetBoxType, so the matching
        /// grid is first shown in ToolBox_Loaded.
        /// </summary>
        private bool _subToolBox;

        private double _firstHeigt;
        private int _doubleClickSpace = 400;
        private DateTime _toolBoxLastClickDate = new DateTime(2000, 1, 1);
        /// <summary>
        /// One shadow instance, set up in ToolBox_Loaded and put on brdTool each time the pointer
        /// enters.
        /// </summary>
        private readonly DropShadowEffect _shadowEffect = new DropShadowEffect();
        /// <summary>
        /// Delay in milliseconds, here 10 seconds, between the pointer leaving and the box fading
        /// to AppSettingsModel.Opacity.
        /// </summary>
        private readonly int _transparencyActivationDuration = 10000;
        /// <summary>
        /// Margin used by every popup panel in the box layout; in the bar layout, panels are placed
        /// by the screen X of their button.
        /// </summary>
        private readonly System.Windows.Thickness _subBoxThickness = new System.Windows.Thickness(-5, 0, -5, 0);
        /// <summary>
        /// Static, so every ToolBox instance shares it; records the panel type in the left slot, or
        /// Null when that slot is empty.
        /// </summary>
        private static SubToolBoxType _activeLeftSubToolBox = SubToolBoxType.Null;
        /// <summary>
        /// Static like the left-side field; the openers compare against it to decide whether a
        /// click opens a panel or closes it.
        /// </summary>
        private static SubToolBoxType _activeRightSubToolBox = SubToolBoxType.Null;

        /// <summary>
        /// Null whenever no fade is pending; StopTransparencyTimer resets it to null.
        /// </summary>
        private Timer _timer;
        /// <summary>
        /// The last colour and thickness panel created; the mode-switch branch of the ToolMode
        /// overload moves this instance instead of building a new one.
        /// </summary>
        private ColorAndThicknessBox _colorAndThicknessBox;

        /// <summary>
        /// True from a left button press on an unpinned box until the button is released;
        /// Grid_MouseMove only moves the box while it is set.
        /// </summary>
        protected bool isDragging;
        /// <summary>
        /// The point inside this control where the drag started; it is subtracted on every move so
        /// the box keeps the same spot under the pointer.
        /// </summary>
        private System.Windows.Point clickPosition;

        #endregion
        #region Properties
        /// <summary>
        /// Exactly one of the two arrow-key stacks is visible at a time: the alternative stack when
        /// true, the regular stack when false.
        /// </summary>
        public bool AlternativeDirectiveKeysOpen
        {
            get => _alternativeDirectiveKeysOpen;
            set
            {
                _alternativeDirectiveKeysOpen = value;
                if (_alternativeDirectiveKeysOpen)
                {
                    stackYonTuslari.Visibility = Visibility.Visible;
                    stackYonTuslariAsil.Visibility = Visibility.Collapsed;
                }
                else
                {
                    stackYonTuslari.Visibility = Visibility.Collapsed;
                    stackYonTuslariAsil.Visibility = Visibility.Visible;
                }
            }
        }
        /// <summary>
        /// Both layouts' close buttons copy their geometry from hidden template paths; true gives
        /// the power icon and false the close icon.
        /// </summary>
        public void SetCloseButtonType(bool isPower)
        {
            pathPowerClose.Data = isPower ? pathPower.Data : pathClose.Data;
            pathSubBoxPowerClose.Data = isPower ? pathPower.Data : pathClose.Data;
        }
        /// <summary>
        /// The bar layout shows the number in its own text box, and the box layout in txtSayfaNow;
        /// which one depends on SubToolBox at call time.
        /// </summary>
        public void SetPageNo(string pageNo)
        {
            if (SubToolBox)
            {
                // Removes every case-sensitive "Soru" but keeps the spaces around it, so "Soru 5"
                // becomes " 5". A null pageNo stays null.
                pageNo = pageNo?.Replace("Soru", "");

                txtSubBoxPageIndex.Text = pageNo;
            }
            else
                txtSayfaNow.Text = pageNo;
        }

        /// <summary>
        /// In the bar layout there is one slot: leftRight is ignored, and the border collapses when
        /// subTool is null. In the box layout, null empties the chosen slot without collapsing
        /// anything.
        /// </summary>
        public void SetSubTool(FrameworkElement subTool, LeftRightAlignment leftRight = LeftRightAlignment.Left)
        {
            if (SubToolBox)
            {
                brdSubBoxSubTool.Child = subTool;
                brdSubBoxSubTool.Visibility = subTool != null ? Visibility.Visible : Visibility.Collapsed;
            }
            else
            {
                if (leftRight == LeftRightAlignment.Left)
                    brdAltPalet.Child = subTool;
                else
                    brdAltPaletRight.Child = subTool;

                // ToolBoxBorderControl runs only when a panel is being shown, not when a slot is
                // cleared.
                if (subTool != null)
                    ToolBoxBorderControl(leftRight);
            }
        }

        /// <summary>
        /// Setting this property also swaps the collapse and expand arrows and the button tooltip.
        /// </summary>
        public bool MiniToolBox
        {
            get => _miniToolBox;
            set
            {
                _miniToolBox = value;
                SetPaletteSize(MiniToolBox);
                pathCollapse.Visibility = _miniToolBox ? Visibility.Collapsed : Visibility.Visible;
                pathExpand.Visibility = _miniToolBox ? Visibility.Visible : Visibility.Collapsed;
                btnExpandToolBox.ToolTip = _miniToolBox ? AllaNia.Core.Properties.Resources.allania_toolbox_expandtoolbox : AllaNia.Core.Properties.Resources.allania_toolbox_collapsetoolbox;
            }
        }

        /// <summary>
        /// The setter repaints the pin icon in the active or default colour through SetPinnedIcon.
        /// </summary>
        public bool ToolBoxPinned
        {
            get => _toolBoxPinned;
            set
            {
                _toolBoxPinned = value;
                SetPinnedIcon(ToolBoxPinned);
            }
        }

        /// <summary>
        /// Unlike the constructor argument, setting this property switches the visible grid at
        /// once.
        /// </summary>
        public bool SubToolBox
        {
            get => _subToolBox;
            set
            {
                _subToolBox = value;
                SetBoxType(SubToolBox);
            }
        }
        #endregion
        #region Constructor
        /// <summary>
        /// InitializeComponent must run first, because every later line uses named XAML elements.
        /// </summary>
        public ToolBox(bool subToolBox = false)
        {
            InitializeComponent();
            MouseLeftButtonDown += ToolPalet_MouseLeftButtonDown;
            MouseLeave += ToolPalet_MouseLeave;
            MouseEnter += ToolPalet_MouseEnter;
            Loaded += ToolBox_Loaded;
            _subToolBox = subToolBox;
            // Set through the property, not the field, so the styleButtonStackPanel resource and
            // the rotate icons are in place before the first layout.
            ToolBoxOrientation = System.Windows.Controls.Orientation.Vertical;


            // A second MouseLeftButtonDown handler; handlers on one event run in the order they
            // were attached, so ToolPalet_MouseLeftButtonDown runs first.
            MouseLeftButtonDown += Grid_MouseLeftButtonDown;
            MouseLeftButtonUp += Grid_MouseLeftButtonUp;
            MouseMove += Grid_MouseMove;
        }

        private void Grid_MouseLeftButtonDown(object sender, EventArgs e)
        {
            // A pinned palette, and the bar, stay where they are.
            if (ToolBoxPinned || SubToolBox)
                return;
            isDragging = true;
            var draggableControl = sender as System.Windows.Controls.UserControl;
            // The handler is declared with EventArgs but is attached to a mouse-button event, so
            // the argument is a MouseButtonEventArgs and this cast holds.
            var args = (System.Windows.Input.MouseEventArgs)e;
            clickPosition = args.GetPosition(this);
            // Capturing keeps move and release events coming to this control even when a quick
            // drag puts the pointer outside its bounds.
            draggableControl.CaptureMouse();
        }

        private void Grid_MouseLeftButtonUp(object sender, EventArgs e)
        {
            // Clearing the flag before releasing capture stops any move event raised during the
            // release from shifting the box.
            isDragging = false;
            (sender as System.Windows.Controls.UserControl).ReleaseMouseCapture();
        }

        private void Grid_MouseMove(object sender, System.Windows.Input.MouseEventArgs e)
        {

            var draggableControl = sender as System.Windows.Controls.UserControl;

            if (isDragging && draggableControl != null)
            {
                // The offset is the pointer position in the parent minus the grab point inside the
                // box and minus the box's layout offset. For example, a grab at (20,30) with the
                // pointer at (220,130) in the parent and a layout offset of (0,0) gives X=200 and Y=100.
                System.Windows.Point currentPosition = e.GetPosition(this.Parent as UIElement);
                var layoutOffset = VisualTreeHelper.GetOffset(draggableControl);
                // An existing TranslateTransform is reused, so each move replaces the offset
                // instead of adding to it; any other transform type is replaced by a new one.
                var transform = draggableControl.RenderTransform as TranslateTransform;
                if (transform == null)
                {
                    transform = new TranslateTransform();
                    draggableControl.RenderTransform = transform;
                }

                transform.X = currentPosition.X - clickPosition.X - layoutOffset.X;
                transform.Y = currentPosition.Y - clickPosition.Y - layoutOffset.Y;
            }
        }
        public void SaveToolBoxSettings()
        {

        }

        public void LoadToolBoxSettings()
        {
        }

        #endregion
        #region MouseEvents
        /// <summary>
        /// Shadow settings come first because mouse-enter applies this effect. The layout is then
        /// applied from the field set in the constructor, followed by theme backgrounds and the
        /// logo.
        /// </summary>
        private void ToolBox_Loaded(object sender, EventArgs e)
        {
            _shadowEffect.ShadowDepth = 0;
            _shadowEffect.BlurRadius = 12;
            _shadowEffect.Opacity = 0.5;
            SetBoxType(SubToolBox);
            ayarlar_renkTemasiSecildiEventHandler();
            LoadToolBoxSettings();
            ShowPublisherLogo();
        }

        /// <summary>
        /// Cancels a pending fade, so moving back in within 10 seconds of leaving keeps the box
        /// opaque.
        /// </summary>
        private void ToolPalet_MouseEnter(object sender, System.Windows.Input.MouseEventArgs e)
        {
            StopTransparencyTimer();
            Opacity = 1;
            brdTool.Effect = _shadowEffect;
            // Invoking an empty delegate at Background priority makes this handler wait until
            // queued dispatcher work of higher priority, such as rendering, has run.
            Application.Current.Dispatcher.Invoke(System.Windows.Threading.DispatcherPriority.Background,
                new Action(delegate
                {
                }));
        }

        /// <summary>
        /// Leaving only starts the fade when the auto-transparency setting is on; otherwise the box
        /// stays at its current opacity.
        /// </summary>
        private void ToolPalet_MouseLeave(object sender, System.Windows.Input.MouseEventArgs e)
        {
            if (!AppSettingsModel.AutoTransparencyToolBox)
            {
                return;
            }
            StartTransparencyTimer();
        }

        private void ToolPalet_MouseLeftButtonDown(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Enables or disables the navigation and utility buttons of both layouts together.
        /// </summary>
        public void SetSecondaryButtonsEnabled(bool isEnabled)
        {
            var secondaryButtons = new List<System.Windows.Controls.Button>
            {
                btnSubBoxHome,//ana sayfaya donus
                btnFullScreen, //tam ekran
                btnSettings, //ayarlar
                btnPages, //sayfa donusu

                btnReturn,//onceki sayfa bypass
                btnCrop,//kesme
                btnScreenSaver,//sinif cikisi/ekran kilitle
                btnEtkinlikler,
                btnExtras,//Diğer
                btnHome, btnSubBoxCrop, btnSubBoxAddNote, btnSubBoxFullScreen, btnSubBoxFitToPage, btnSubBoxZoomIn, btnSubBoxZoomOut,btnSubBoxEmptyPage, btnSubBoxPages, btnSubBoxSettings, btnSubBoxReload
            };
            // Outside Presentation mode the back and forward buttons are switched too; in
            // Presentation mode their state is left as it is.
            if (CommonService.BookMode != BookModes.Presentation)
            {
                secondaryButtons.Add(btnGeri);
                secondaryButtons.Add(btnIleri);
            }
            foreach (var btn in secondaryButtons)
            {
                btn.IsEnabled = isEnabled;
            }

            // Enabled buttons go with the power icon, and disabled ones with the close icon.
            SetCloseButtonType(isEnabled);
        }

        private void StopTransparencyTimer()
        {
            // Safe to call with no pending fade, which lets both mouse-enter and the tick call it
            // freely.
            if (_timer == null) return;
            _timer.Stop();
            _timer.Enabled = false;
            _timer = null;
        }

        private void StartTransparencyTimer()
        {
            // Each call builds a new timer with the 10000 ms interval.
            _timer= new Timer { Interval = _transparencyActivationDuration, Enabled = true };
            _timer.Start();
            _timer.Tick += saat_Tick;
        }

        /// <summary>
        /// Applies the configured opacity, then stops the timer so the fade happens once per
        /// pointer exit.
        /// </summary>
        private void saat_Tick(object sender, EventArgs e)
        {
            Opacity = AppSettingsModel.Opacity;
            StopTransparencyTimer();
        }

        private void ShowPublisherLogo()
        {
            try
            {
                // Looks up a "logo" byte array in the resource set named by
                // CommonService.Resources.SettingsResource in this assembly; a missing entry or
                // one of another type gives null.
                var binaryLogo = new ResourceManager(CommonService.Resources.SettingsResource,
                    Assembly.GetExecutingAssembly()).GetObject("logo") as byte[];

                // Without a logo, both the logo panel and its separator line are hidden.
                if (binaryLogo == null)
                {
                    dockPanelLogo.Visibility = Visibility.Collapsed;
                    rectLogoLine.Visibility = Visibility.Collapsed;
                    return;
                }

                Bitmap bitmapLogo;
                using (var memoryStream = new MemoryStream(binaryLogo))
                {
                    // GDI+ decodes the bytes, and the result is turned into a WPF BitmapSource
                    // through an HBITMAP.
                    bitmapLogo = new Bitmap(memoryStream);
                }
                BitmapSource BitmapSourceLogo = Imaging.CreateBitmapSourceFromHBitmap(
                    bitmapLogo.GetHbitmap(),
                    IntPtr.Zero,
                    System.Windows.Int32Rect.Empty,
                    BitmapSizeOptions.FromEmptyOptions());
                imgPublisherLogo.Source = BitmapSourceLogo;
            }
            catch (Exception exception)
            {
                // Any decoding or lookup error shows a message box instead of escaping from the
                // Loaded handler.
                CommonService.ShowError(exception.Message, "Hata", "MW", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        private void SetPaletteSize(bool miniPalette)
        {
            // The string cast needs every descendant's Tag to be null or a string; another Tag
            // type would throw here.
            var elements = grdTools
                .FindVisualChildren<FrameworkElement>()
                .Where(c => (string)c.Tag == "hide")
                .ToList();

            if (miniPalette)
            {
                foreach (var element in elements)
                {
                    element.Visibility = Visibility.Collapsed;
                }
            }
            else
            {
                foreach (var element in elements)
                {
                    element.Visibility = Visibility.Visible;
                }
            }
        }

        /// <summary>
        /// Exactly one of the bar grid and the box grid is visible.
        /// </summary>
        private void SetBoxType(bool subToolBox)
        {
            if (subToolBox)
            {
                grdSubBox.Visibility = Visibility.Visible;
                grdCerceve.Visibility = Visibility.Collapsed;
            }
            else
            {
                grdSubBox.Visibility = Visibility.Collapsed;
                grdCerceve.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Highlights either the box layout's pen icon or its mouse icon, never both; the bar
        /// layout's icons are left unchanged.
        /// </summary>
        public void SetPenColorStatus(bool selected)
        {

            if (selected)
            {
                pathPen.Fill = AppSettingsModel.ActiveButtonColor;
                pathMouse.Fill = AppSettingsModel.DefaultButtonColor;
            }
            else
            {
                pathPen.Fill = AppSettingsModel.DefaultButtonColor;
                pathMouse.Fill = AppSettingsModel.ActiveButtonColor;
            }
        }

        private void brdTool_MouseDown(object sender, EventArgs e)
        {
            var doubleClick = DateTime.Now.Subtract(_toolBoxLastClickDate).TotalMilliseconds;
            _toolBoxLastClickDate = DateTime.Now;
            var _currentDoubleClick = (double)_doubleClickSpace;
        }

        /// <summary>
        ///     Toolboxın genişlik boyutunu ayarlar.
        /// </summary>
        private void btnExpandToolBox_Click(object sender, EventArgs e)
        {
            MiniToolBox = !MiniToolBox;

        }

        /// <summary>
        /// With a colour and thickness panel already on the right, a different mode keeps it open
        /// and only moves it, while the same mode closes both slots. For example, with Pen open,
        /// passing Marker switches the mode, and passing Marker again closes it.
        /// </summary>
        private void OpenColorAndThicknessBox(ToolMode boardMode, System.Windows.Point point)
        {
            if (_activeRightSubToolBox == SubToolBoxType.ColorAndThicknessBox)
            {
                if (MainWindow.TmpToolMode != boardMode)
                {
                    MainWindow.TmpToolMode = boardMode;
                    _colorAndThicknessBox.Margin = SubToolBox
                        ? new System.Windows.Thickness(point.X, 0, 0, grdSubBoxMainTool.ActualHeight)
                        : _subBoxThickness;

                }
                else
                {
                    DisposeAltPalet();
                    _colorAndThicknessBox = null;
                }
            }
            else
            {
                // The new panel goes to the left slot through SetSubTool's default, while its
                // state is recorded in the right-side field.
                var usrAdvTipVeKalinlikKutusu = new ColorAndThicknessBox(SubToolBox, true, true);

                usrAdvTipVeKalinlikKutusu.ThicknessSelected += colorAndThicknessBox_ThicknessSelectedEventHandler;
                usrAdvTipVeKalinlikKutusu.ColorSelected += colorAndThicknessBox_ColorSelectedEventHandler;
                usrAdvTipVeKalinlikKutusu.Margin = SubToolBox
                    ? new System.Windows.Thickness(point.X, 0, 0, grdSubBoxMainTool.ActualHeight)
                    : _subBoxThickness;
                SetSubTool(usrAdvTipVeKalinlikKutusu);
                _activeRightSubToolBox = SubToolBoxType.ColorAndThicknessBox;
                MainWindow.TmpToolMode = boardMode;
                _colorAndThicknessBox = usrAdvTipVeKalinlikKutusu;
            }
        }

        /// <summary>
        /// Toggles per side by box type: if the chosen side already records boxType, only that side
        /// is closed. Any other type on that side is replaced, because a slot holds one child.
        /// </summary>
        private void OpenColorAndThicknessBox(System.Windows.Point point, SubToolBoxType boxType, bool showColorPalette = true, bool showThicknessPalette = true, LeftRightAlignment alignment = LeftRightAlignment.Right)
        {
            if ((alignment == LeftRightAlignment.Left ? _activeLeftSubToolBox : _activeRightSubToolBox) == boxType)
            {
                DisposeAltPalet(alignment);
                _colorAndThicknessBox = null;
            }
            else
            {
                // A panel in the left slot is aligned right and one in the right slot aligned
                // left, so in both cases it sits against the toolbox.
                var usrAdvTipVeKalinlikKutusu = new ColorAndThicknessBox(SubToolBox, showColorPalette, showThicknessPalette)
                {
                    VerticalAlignment = VerticalAlignment.Center,
                    HorizontalAlignment = alignment == LeftRightAlignment.Left ? HorizontalAlignment.Right : HorizontalAlignment.Left
                };

                usrAdvTipVeKalinlikKutusu.ThicknessSelected += colorAndThicknessBox_ThicknessSelectedEventHandler;
                usrAdvTipVeKalinlikKutusu.ColorSelected += colorAndThicknessBox_ColorSelectedEventHandler;
                usrAdvTipVeKalinlikKutusu.Margin = SubToolBox
                    ? new System.Windows.Thickness(point.X, 0, 0, grdSubBoxMainTool.ActualHeight)
                    : _subBoxThickness;
                SetSubTool(usrAdvTipVeKalinlikKutusu, alignment);

                switch (alignment)
                {
                    case LeftRightAlignment.Left:
                        _activeLeftSubToolBox = boxType;
                        break;
                    case LeftRightAlignment.Right:
                        _activeRightSubToolBox = boxType;
                        break;
                    default:
                        // LeftRightAlignment has only Left and Right, so this branch is reached
                        // only by an out-of-range cast value.
                        throw new ArgumentOutOfRangeException(nameof(alignment), alignment, null);
                }
                _colorAndThicknessBox = usrAdvTipVeKalinlikKutusu;
            }
        }

        /// <summary>
        /// The right-side field is checked whatever alignment is passed. The eraser panel closes
        /// only when the right side holds it and the mode is Eraser; if it is there with another
        /// mode, nothing changes.
        /// </summary>
        private void OpenEraserSizeBox(System.Windows.Point point, LeftRightAlignment alignment)
        {
            if (_activeRightSubToolBox == SubToolBoxType.EraserSizeBox)
            {
                if (MainWindow.TmpToolMode == ToolMode.Eraser)
                {
                    DisposeAltPalet(alignment);
                    return;
                }
            }
            else
            {
                var usrKalemBoyu = new EraserSizeBox
                {
                    VerticalAlignment = VerticalAlignment.Center,
                    HorizontalAlignment = alignment == LeftRightAlignment.Left ? HorizontalAlignment.Right : HorizontalAlignment.Left
                };

                usrKalemBoyu.EraserSizeSelectedEventHandler += eraserSizeBox_eraserSizeSelectedEventHandler;
                usrKalemBoyu.SmartEraserSelectedEventHandler += toolBox_smartEraserSelectedEventHandler;
                usrKalemBoyu.ClearAllEventHandler += ClearDrawingsEventHandler;
                usrKalemBoyu.Margin = SubToolBox
                    ? new System.Windows.Thickness(point.X, 0, 0, grdSubBoxMainTool.ActualHeight)
                    : _subBoxThickness;
                // The bar lays the eraser sizes out in a row, and the box in a column.
                usrKalemBoyu.PanelOrientation = SubToolBox
                    ? System.Windows.Controls.Orientation.Horizontal
                    : System.Windows.Controls.Orientation.Vertical;

                SetSubTool(usrKalemBoyu, alignment);

                switch (alignment)
                {
                    case LeftRightAlignment.Left:
                        _activeLeftSubToolBox = SubToolBoxType.EraserSizeBox;
                        break;
                    case LeftRightAlignment.Right:
                        _activeRightSubToolBox = SubToolBoxType.EraserSizeBox;
                        break;
                    default:
                        throw new ArgumentOutOfRangeException(nameof(alignment), alignment, null);
                }
                // Opening the panel also switches the drawing mode to Eraser, which is what makes
                // the next click on it close it.
                MainWindow.TmpToolMode = ToolMode.Eraser;
            }
        }

        /// <summary>
        /// Follows the same pattern as the eraser panel but for shapes. It first leaves mini mode
        /// so the panel is attached to the full-size box.
        /// </summary>
        private void OpenSelectShapeBox(System.Windows.Point point, LeftRightAlignment alignment)
        {
            if (MiniToolBox)
            {
                MiniToolBox = false;
            }
            if (_activeRightSubToolBox == SubToolBoxType.SelectShapeBox)
            {
                if (MainWindow.TmpToolMode == ToolMode.Shapes)
                {
                    DisposeAltPalet(alignment);
                    return;
                }
            }
            else
            {
                var usrSekil = new ShapesBox
                {
                    HorizontalAlignment = alignment == LeftRightAlignment.Left ? HorizontalAlignment.Right : HorizontalAlignment.Left
                };
                usrSekil.ShapeChangedEventHandler += shapeBox_shapeChangedEventHandler;
                usrSekil.Margin = SubToolBox
                    ? new System.Windows.Thickness(point.X, 0, 0, grdSubBoxMainTool.ActualHeight)
                    : _subBoxThickness;
                usrSekil.ShapesPanelOrientation = SubToolBox
                    ? System.Windows.Controls.Orientation.Horizontal
                    : System.Windows.Controls.Orientation.Vertical;
                SetSubTool(usrSekil, alignment);
                switch (alignment)
                {
                    case LeftRightAlignment.Left:
                        _activeLeftSubToolBox = SubToolBoxType.SelectShapeBox;
                        break;
                    case LeftRightAlignment.Right:
                        _activeRightSubToolBox = SubToolBoxType.SelectShapeBox;
                        break;
                    default:
                        throw new ArgumentOutOfRangeException(nameof(alignment), alignment, null);
                }
                MainWindow.TmpToolMode = ToolMode.Shapes;
            }
        }

        /// <summary>
        /// Closes on any second click while the right side holds the page picker, with no mode
        /// check, and otherwise opens it and sets the mode to Default.
        /// </summary>
        private void OpenSelectPageBox(System.Windows.Point point, LeftRightAlignment alignment)
        {
            if (MiniToolBox)
            {
                MiniToolBox = false;
            }
            if (_activeRightSubToolBox == SubToolBoxType.SelectPageBox)
            {
                DisposeAltPalet(alignment);
                return;
            }

            var usrSayfaSecme = new SelectPageControl
            {
                Margin = SubToolBox
                    ? new System.Windows.Thickness(point.X, 0, 0, grdSubBoxMainTool.ActualHeight)
                    : _subBoxThickness,
                HorizontalAlignment = alignment == LeftRightAlignment.Left ? HorizontalAlignment.Right : HorizontalAlignment.Left
            };
            usrSayfaSecme.PageSelected += btnAddNote_PageSelected;
            SetSubTool(usrSayfaSecme, alignment);

            switch (alignment)
            {
                case LeftRightAlignment.Left:
                    _activeLeftSubToolBox = SubToolBoxType.SelectPageBox;
                    break;
                case LeftRightAlignment.Right:
                    _activeRightSubToolBox = SubToolBoxType.SelectPageBox;
                    break;
                default:
                    throw new ArgumentOutOfRangeException(nameof(alignment), alignment, null);
            }
            MainWindow.TmpToolMode = ToolMode.Default;
        }

        /// <summary>
        /// Passes the picked page to AddNoteEventHandler, then closes the right side.
        /// </summary>
        private void btnAddNote_PageSelected(int pageNo)
        {
            AddNoteEventHandler?.Invoke(pageNo);
            DisposeAltPalet(LeftRightAlignment.Right);
        }

        private void btnShapes_Click(object sender, EventArgs e)
        {
            // Screen coordinates of the bar's shapes button; in the bar layout their X becomes the
            // panel's left margin.
            var point = btnSubBoxShapes.PointToScreen(new System.Windows.Point(0, 0));
            OpenSelectShapeBox(point, LeftRightAlignment.Right);
            ShapesToolSelected?.Invoke();
        }

        /// <summary>
        /// Leaves an open colour and thickness panel alone. Otherwise both slots are emptied, but
        /// only the right-side state is reset to Null.
        /// </summary>
        public void CloseSubToolBox()
        {
            if (_activeRightSubToolBox != SubToolBoxType.ColorAndThicknessBox)
            {
                _activeRightSubToolBox = SubToolBoxType.Null;
                SetSubTool(null, LeftRightAlignment.Right);
                SetSubTool(null);
            }
        }

        /// <summary>
        /// These relays let the host follow choices made in panels that are rebuilt on each open,
        /// by subscribing only to this control.
        /// </summary>
        private void toolBox_smartEraserSelectedEventHandler()
        {
            SmartEraserToolSelected?.Invoke();
        }

        private void colorAndThicknessBox_ColorSelectedEventHandler(Color selectedColor)
        {
            ColorSelectedEventHandler?.Invoke(selectedColor);
        }

        private void colorAndThicknessBox_ThicknessSelectedEventHandler(double thickness)
        {
            ThicknessSelectedEventHandler?.Invoke(thickness);
        }

        private void eraserSizeBox_eraserSizeSelectedEventHandler()
        {
            EraserSizeSelectedEventHandler?.Invoke();
        }

        private void shapeBox_shapeChangedEventHandler()
        {
            ShapeChangedEventHandler?.Invoke();
        }

        /// <summary>
        /// Only leaves mini mode; on a full-size box the click does nothing.
        /// </summary>
        private void btnHome_Click(object sender, EventArgs e)
        {
            if (!MiniToolBox)
                return;

            MiniToolBox = false;
        }

        private void brdPageNo_MouseDown(object sender, EventArgs e)
        {
            // Page entry is blocked while an activity is showing, unless the keyboard is allowed;
            // PageNoCanBeEntered is checked here and again in OpenNumericKeyboard.
            if (!MainWindow.KeyboardCanUsed && CommonService.ActivityIsShowing)
                return;

            if (!CommonService.PageNoCanBeEntered)
                return;

            OpenNumericKeyboard();
        }

        private void ToolBoxBorderControl(
            LeftRightAlignment alignment = LeftRightAlignment.Left
            )
        {
            Application.Current.Dispatcher.Invoke(System.Windows.Threading.DispatcherPriority.Background,
                new Action(delegate
                {

                }));
        }
        #endregion
        #region Other_Functions
        /// <summary>
        /// A second click while the keyboard is open closes both slots. Otherwise the keyboard
        /// opens with MainWindow.TmpPageNo, 10 pixels left of the bar's page-number border in the
        /// bar layout.
        /// </summary>
        private void OpenNumericKeyboard()
        {
            if (!CommonService.PageNoCanBeEntered)
                return;

            if (_activeRightSubToolBox == SubToolBoxType.NumericKeyboardBox)
            {
                DisposeAltPalet();
                return;
            }
            var numericKeyboardPos = brdSubBoxPageNo.PointToScreen(new System.Windows.Point(0, 0));
            var usrNumerikKlavye = new NumericKeyboard(MainWindow.TmpPageNo)
            {
                HorizontalAlignment = HorizontalAlignment.Right,
                Margin = SubToolBox
                    ? new System.Windows.Thickness(numericKeyboardPos.X - 10, 0, 0, grdSubBoxMainTool.ActualHeight)
                    : _subBoxThickness
            };

            SetSubTool(usrNumerikKlavye);
            _activeRightSubToolBox = SubToolBoxType.NumericKeyboardBox;
            usrNumerikKlavye.PageNoEntered += usrNumerikKlavye_sayfaNoGirildiEventHandler;
        }

        /// <summary>
        /// Forwards the typed page index, then closes both popup slots.
        /// </summary>
        private void usrNumerikKlavye_sayfaNoGirildiEventHandler(int enteredPageIndex)
        {
            PageNoEneterdEventHandler?.Invoke(enteredPageIndex);
            DisposeAltPalet();
        }

        /// <summary>
        /// Clears both slots but resets only the right-side state; the left-side record stays as it
        /// was.
        /// </summary>
        public void DisposeAltPalet()
        {
            SetSubTool(null);
            SetSubTool(null, LeftRightAlignment.Right);
            _activeRightSubToolBox = SubToolBoxType.Null;
        }

        /// <summary>
        /// Resets only the named side's state. In the bar layout SetSubTool ignores the side, so
        /// either value empties the single bar slot.
        /// </summary>
        public void DisposeAltPalet(LeftRightAlignment alignment)
        {
            switch (alignment)
            {
                case LeftRightAlignment.Left:
                    _activeLeftSubToolBox = SubToolBoxType.Null;
                    break;
                case LeftRightAlignment.Right:
                    _activeRightSubToolBox = SubToolBoxType.Null;
                    break;
                default:
                    throw new ArgumentOutOfRangeException(nameof(alignment), alignment, null);
            }
            SetSubTool(null, alignment);
        }

        /// <summary>
        /// Settings cannot open while an activity is showing. A second click closes the left side;
        /// otherwise a new settings panel is built each time.
        /// </summary>
        private void btnAyarlar_Click(object sender, EventArgs e)
        {
            if (CommonService.ActivityIsShowing)
                return;

            if (_activeLeftSubToolBox == SubToolBoxType.SettingBox)
            {
                DisposeAltPalet(LeftRightAlignment.Left);
                return;
            }
            var btnPos = btnSubBoxSettings.PointToScreen(new System.Windows.Point(0, 0));

            var usrAyarlarKutusu = new SettingControls();
            // All three page-layout grids lead to the same argument-less
            // PageDisplayTypeEventHandler.
            usrAyarlarKutusu.grdCiftSayfa.MouseDown += grdCiftSayfa_MouseDown;
            usrAyarlarKutusu.grdTekTamSayfa.MouseDown += grdTekTamSayfa_MouseDown;
            usrAyarlarKutusu.grdTekYarimSayfa.MouseDown += grdTekYarimSayfa_MouseDown;
            // Picking a colour theme repaints the toolbox borders at once through the same method
            // Loaded uses.
            usrAyarlarKutusu.ColorThemeSelected += ayarlar_renkTemasiSecildiEventHandler;

            usrAyarlarKutusu.Margin = SubToolBox
                ? new System.Windows.Thickness(btnPos.X, 0, 0, grdSubBoxMainTool.ActualHeight)
                : _subBoxThickness;
            SetSubTool(usrAyarlarKutusu);
            _activeLeftSubToolBox = SubToolBoxType.SettingBox;


        }

        private void grdTekYarimSayfa_MouseDown(object sender, EventArgs e)
        {
            PageDisplayTypeEventHandler?.Invoke();
        }

        private void grdTekTamSayfa_MouseDown(object sender, EventArgs e)
        {
            PageDisplayTypeEventHandler?.Invoke();
        }

        private void grdCiftSayfa_MouseDown(object sender, EventArgs e)
        {
            PageDisplayTypeEventHandler?.Invoke();
        }

        /// <summary>
        /// Renk temasın değiştirilmesi sağlanmaktadır.
        /// </summary>
        private void ayarlar_renkTemasiSecildiEventHandler()
        {
            // Runs on Loaded and on every theme pick in the settings panel, giving three borders
            // the current theme background.
            AppSettingsModel.SetBg(brdTool);
            AppSettingsModel.SetBg(brdExtraSupplies);
            AppSettingsModel.SetBg(brdBackgroundH);
        }
        public void SetFullScreenIcon(bool isFullScreen)
        {
            // In full screen both layouts show the half-screen icon and tooltip, the action that
            // leaves full screen, and outside it they show the full-screen icon.
            pathFullHalfScreen.Data = pathSubBoxFullHalfScreen.Data = isFullScreen ? pathHalfScreen.Data : pathFullSCreen.Data;
            btnFullScreen.ToolTip = isFullScreen ? AllaNia.Core.Properties.Resources.allania_toolbox_halfscreen : AllaNia.Core.Properties.Resources.allania_toolbox_fullscreen;
        }
        /// <summary>
        /// A pinned box shows the pin in the active colour with the tooltip offering to make it
        /// movable again; an unpinned box shows the default colour.
        /// </summary>
        public void SetPinnedIcon(bool isToolBoxPinned)
        {
            pathPinToolBox.Fill = isToolBoxPinned
                ? AppSettingsModel.ActiveButtonColor
                : AppSettingsModel.DefaultButtonColor;
            pathPinToolBox.ToolTip = isToolBoxPinned ? "Araç Kutusunu Taşınabilir Yap" : "Araç Kutusunu Sabitle";
        }
        /// <summary>
        /// Resets all 13 tool icons to the default colour, then highlights the pair that matches
        /// MainWindow.TmpToolMode. Select has only the box-layout icon, and unlisted modes
        /// highlight the mouse icons.
        /// </summary>
        public void SetButtonsDefaultOrActive()
        {
            var paths = new List<System.Windows.Shapes.Path>()
            { pathSubBoxMouse, pathSubBoxPen, pathSubBoxMarker, pathSubBoxEraser, pathSubBoxShapes,
                pathMouse, pathPen, pathMarker, pathEraser, pathShapes,pathSubBoxCrop,pathCrop,pathSelectArea };

            foreach (var path in paths)
            {
                path.Fill = AppSettingsModel.DefaultButtonColor;
            }
            switch (MainWindow.TmpToolMode)
            {
                case ToolMode.Pen:
                    pathSubBoxPen.Fill = pathPen.Fill = AppSettingsModel.ActiveButtonColor;
                    break;
                case ToolMode.Marker:
                    pathSubBoxMarker.Fill = pathMarker.Fill = AppSettingsModel.ActiveButtonColor;
                    break;
                case ToolMode.Default:
                    pathSubBoxMouse.Fill = pathMouse.Fill = AppSettingsModel.ActiveButtonColor;
                    break;
                case ToolMode.Eraser:
                    pathSubBoxEraser.Fill = pathEraser.Fill = AppSettingsModel.ActiveButtonColor;
                    break;
                case ToolMode.Shapes:
                    pathSubBoxShapes.Fill = pathShapes.Fill = AppSettingsModel.ActiveButtonColor;
                    break;
                case ToolMode.Crop:
                    pathSubBoxCrop.Fill = pathCrop.Fill = AppSettingsModel.ActiveButtonColor;
                    break;
                case ToolMode.Select:
                    pathSelectArea.Fill = AppSettingsModel.ActiveButtonColor;
                    break;
                default:
                    pathSubBoxMouse.Fill = pathMouse.Fill = AppSettingsModel.ActiveButtonColor;
                    break;

            }
        }

        /// <summary>
        /// A button already in the panel is not added twice, but the height is recomputed anyway at
        /// 48 per child, so three buttons give 144.
        /// </summary>
        public void AddExtraSuppliesButton(UIElement button)
        {
            if (!pnlExtraSupplies.Children.Contains(button))
            {
                pnlExtraSupplies.Children.Add(button);
            }

            brdExtraSupplies.Height = pnlExtraSupplies.Children.Count * 48;
        }

        /// <summary>
        /// Opens only when it has buttons and is collapsed; every other click collapses it, so an
        /// empty panel never opens.
        /// </summary>
        private void btnExtras_OnMouseDown(object sender,EventArgs e)
        {
            if (pnlExtraSupplies.Children.Count > 0 && brdExtraSupplies.Visibility == Visibility.Collapsed)
            {
                brdExtraSupplies.Visibility = Visibility.Visible;
            }
            else
            {
                brdExtraSupplies.Visibility = Visibility.Collapsed;
            }
        }

        /// <summary>
        /// Shows only the colour palette on the right. A second click closes it because the type
        /// matches.
        /// </summary>
        private void btnColorBox_Click(object sender, EventArgs e)
        {
            var point = btnSubBoxPen.PointToScreen(new System.Windows.Point(0, 0));
            OpenColorAndThicknessBox(point, SubToolBoxType.OnlyColorBox, true, false);
        }

        /// <summary>
        /// Uses the ColorAndThicknessBox type with only the thickness palette. Opened while the
        /// colour-only panel is on the right, the types differ, so it replaces that panel.
        /// </summary>
        private void btnThicknessBox_Click(object sender, EventArgs e)
        {
            var point = btnSubBoxPen.PointToScreen(new System.Windows.Point(0, 0));
            OpenColorAndThicknessBox(point, SubToolBoxType.ColorAndThicknessBox, false, true);
        }

        /// <summary>
        /// Opens both palettes in the left slot, toggled by the left-side state.
        /// </summary>
        private void btnColorAndThicknessBox_Click(object sender, EventArgs e)
        {
            var point = btnSubBoxPen.PointToScreen(new System.Windows.Point(0, 0));
            OpenColorAndThicknessBox(point, SubToolBoxType.ColorAndThicknessBox, true, true, LeftRightAlignment.Left);
        }

        /// <summary>
        /// Same as the box-layout button; both anchor to btnSubBoxPen's screen position.
        /// </summary>
        private void btnSubBoxColorAndThicknessBox_Click(object sender, EventArgs e)
        {
            var point = btnSubBoxPen.PointToScreen(new System.Windows.Point(0, 0));
            OpenColorAndThicknessBox(point, SubToolBoxType.ColorAndThicknessBox, true, true, LeftRightAlignment.Left);
        }
        private System.Windows.Controls.Orientation _toolBoxOrientation { get; set; }

        /// <summary>
        /// Each set builds a new centred StackPanel style with the chosen orientation and stores it
        /// as styleButtonStackPanel in this control's resources.
        /// </summary>
        public System.Windows.Controls.Orientation ToolBoxOrientation
        {
            get => _toolBoxOrientation;
            set
            {
                _toolBoxOrientation = value;
                var style = new System.Windows.Style();
                style.TargetType = typeof(System.Windows.Controls.StackPanel);
                style.Setters.Add(new Setter(StackPanel.HorizontalAlignmentProperty, HorizontalAlignment.Center));
                style.Setters.Add(new Setter(StackPanel.VerticalAlignmentProperty, System.Windows.VerticalAlignment.Center));
                // In vertical orientation the portrait rotate icon is shown, and in horizontal the
                // landscape one.
                if (value == System.Windows.Controls.Orientation.Vertical)
                {
                    pathRotataLandscape.Visibility = Visibility.Collapsed;
                    pathRotataPortrait.Visibility = Visibility.Visible;

                    style.Setters.Add(new Setter(StackPanel.OrientationProperty, System.Windows.Controls.Orientation.Vertical));
                    Resources["styleButtonStackPanel"] = style;
                }
                else
                {
                    pathRotataLandscape.Visibility = Visibility.Visible;
                    pathRotataPortrait.Visibility = Visibility.Collapsed;

                    style.Setters.Add(new Setter(StackPanel.OrientationProperty, System.Windows.Controls.Orientation.Horizontal));
                }
                Resources["styleButtonStackPanel"] = style;
                // With no argument, CallerMemberName fills in "ToolBoxOrientation" as the changed
                // property name.
                OnPropertyChanged();
            }
        }

        public event PropertyChangedEventHandler PropertyChanged;

        protected void OnPropertyChanged([CallerMemberName] string name = null)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(name));
        }
        /// <summary>
        /// Flips between vertical and horizontal through the property, so the style and icons are
        /// rebuilt.
        /// </summary>
        private void btnChangeOrientations_Click(object sender, EventArgs e)
        {
            ToolBoxOrientation = ToolBoxOrientation == System.Windows.Controls.Orientation.Vertical
                ? System.Windows.Controls.Orientation.Horizontal
                : System.Windows.Controls.Orientation.Vertical;
        }
        #endregion



    }
}
