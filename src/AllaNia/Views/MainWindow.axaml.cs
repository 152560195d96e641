/*
 * Builds the main window from its XAML and resets a shared scale factor whenever the window's
 * Width or Height property changes, so that a 1920x1030 design fits the primary screen's working
 * area. It also raises the base window type's BeginResize, Resize and EndResize events from
 * pointer press, move and release on the bottom-right corner element.
 */
using System;

using Avalonia;
using Avalonia.Controls;
using Avalonia.Media;
using Avalonia.Markup.Xaml;
using Avalonia.Styling;
using Avalonia.Input;
using Avalonia.Media.Imaging;
using Avalonia.Rendering;
using Avalonia.Skia;

using SkiaSharp;
using Avalonia.Platform;
using Avalonia.Media.TextFormatting;
using Avalonia.VisualTree;
using Avalonia.Controls.Primitives;
using Avalonia.Media.Fonts;
using Avalonia.Styling.Activators;

using AllaNia.Models;
using AllaNia.Scaling;
using AllaNia.ViewModels;

namespace AllaNia.Views
{
    public class MainWindow : ScalableWindow
    {
        public MainWindow()
        {
            InitializeComponent();
            this.AttachDevTools();
            // Each property change passes through OnResize, which filters for the size properties.
            this.PropertyChanged += this.OnResize;
        }

        private void OnResize(object sender, AvaloniaPropertyChangedEventArgs e)
        {
            if (e.Property.Name == "Width" || e.Property.Name == "Height")
            {
                // The scale itself depends only on the screen, but it is recomputed only once both
                // window dimensions are nonzero.
                if (this.Width != 0 && this.Height != 0)
                {
                    double scale = 1;
                    int height = 1030;
                    int width = 1920;
                    double screenwidth = this.Screens.Primary.WorkingArea.Width;
                    double screenheight = this.Screens.Primary.WorkingArea.Height;
                    // The smaller ratio keeps the whole design on screen: a 1280x1000 working area
                    // gives min(0.667, 0.971) = 0.667.
                    scale = Math.Min(screenwidth / width, screenheight / height);
                    ScalingProvider.GetInstance<MainWindow>().SetScaling(scale);
                }

            }
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }

        /// <summary>
        /// These override events declared by ScalableWindow; the ?.Invoke calls below do nothing
        /// when no handler is attached.
        /// </summary>
        public override event EventHandler<PointerPressedEventArgs> BeginResize;
        public override event EventHandler<PointerEventArgs> Resize;
        public override event EventHandler<PointerReleasedEventArgs> EndResize;
        private void BottomRightCorner_PointerReleased(object sender, PointerReleasedEventArgs e)
        {
            EndResize?.Invoke(this, e);
        }

        private void BottomRightCorner_PointerPressed(object sender, PointerPressedEventArgs e)
        {
            BeginResize?.Invoke(this, e);
        }

        private void BottomRightCorner_PointerMoved(object sender, PointerEventArgs e)
        {
            Resize?.Invoke(this, e);
        }
    }
}
