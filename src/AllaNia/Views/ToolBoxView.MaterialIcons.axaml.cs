/*
 * Code-behind for a drawing toolbox that loads its XAML, gives the border named mainBorder the
 * shared background from AppSettingsModel, and opens and closes panels from button clicks. Each
 * handler looks up its controls by name on every click, then flips or clears their IsVisible. It
 * recolors the buttons so that a button shows the active color exactly while its panel is open.
 * The shapes and thickness panels exclude each other, while the palette panel toggles on its own.
 */
using Avalonia.Controls;
using Avalonia.Data;
using Avalonia.Interactivity;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using Avalonia.Media.Imaging;
using Avalonia.Layout;
using Bitmap = System.Drawing.Bitmap;
using Avalonia;
using Avalonia.Controls.Shapes;
using Avalonia.Controls.Primitives;
using AllaNia.Models;

namespace AllaNia.Views
{
    public class ToolBoxView : UserControl
    {
        public ToolBoxView()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// The background is applied only after loading, because mainBorder exists only once the
        /// XAML has been loaded.
        /// </summary>
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
            
            
            var toolboxBorder = this.FindControl<Border>("mainBorder");
            AppSettingsModel.SetBg(toolboxBorder);
        }
        
        private void BtnShapes_OnClick(object? sender, RoutedEventArgs e)
        {
            // Every name looked up here must exist in the XAML; a missing one makes FindControl
            // return null and the assignment that follows throw.
            var thicknessBox = this.FindControl<Border>("thicknessBox");
            thicknessBox.IsVisible = false;
            
            var btnThicknessBox = this.FindControl<Button>("btnThicknessBox");
            btnThicknessBox.Foreground = AppSettingsModel.DefaultButtonColor;
            
            var eraserThicknessBox = this.FindControl<Border>("eraserThicknessBox");
            eraserThicknessBox.IsVisible = false;

            var shapeComboBox = this.FindControl<Border>("shapeComboBox");
            // This toggles rather than sets, so a second click on the shapes button closes the
            // panel the first click opened.
            shapeComboBox.IsVisible = !shapeComboBox.IsVisible;

            // The handler must be wired to a Button; any other sender fails this cast.
            var btnShapes = (Button)sender!;
            SetColor(btnShapes, shapeComboBox.IsVisible);
        }

        private void BtnPalette_OnClick(object? sender, RoutedEventArgs e)
        {
            var colorSelectTool = this.FindControl<Border>("colorSelectTool");
            colorSelectTool.IsVisible = !colorSelectTool.IsVisible;

            var btnPalette = (Button)sender!;
            SetColor(btnPalette, colorSelectTool.IsVisible);
        }

        private void BtnThickness_OnClick(object? sender, RoutedEventArgs e)
        {
            var shapeComboBox = this.FindControl<Border>("shapeComboBox");
            shapeComboBox.IsVisible = false;

            var btnShapes = this.FindControl<Button>("btnShapes");
            btnShapes.Foreground = AppSettingsModel.DefaultButtonColor;
            
            var eraserThicknessBox = this.FindControl<Border>("eraserThicknessBox");
            eraserThicknessBox.IsVisible = false;

            var thicknessBox = this.FindControl<Border>("thicknessBox");
            thicknessBox.IsVisible = !thicknessBox.IsVisible;

            var btnThickness = (Button)sender!;
            SetColor(btnThickness, thicknessBox.IsVisible);
        }

        /// <summary>
        /// Example: a hidden panel toggled open passes true and the button turns ActiveButtonColor;
        /// the next click passes false and restores DefaultButtonColor.
        /// </summary>
        private void SetColor(Button btn, bool isVisible)
        {
            btn.Foreground = isVisible ? AppSettingsModel.ActiveButtonColor : AppSettingsModel.DefaultButtonColor;
        }

        /// <summary>
        /// Closes the shape and thickness panels and resets their buttons, but leaves the eraser's
        /// own panel and button untouched.
        /// </summary>
        private void BtnEraser_OnClick(object? sender, RoutedEventArgs e)
        {
            var shapeComboBox = this.FindControl<Border>("shapeComboBox");
            shapeComboBox.IsVisible = false;

            var btnShapes = this.FindControl<Button>("btnShapes");
            btnShapes.Foreground = AppSettingsModel.DefaultButtonColor;

            var thicknessBox = this.FindControl<Border>("thicknessBox");
            thicknessBox.IsVisible = false;

            var btnThicknessBox = this.FindControl<Button>("btnThicknessBox");
            btnThicknessBox.Foreground = AppSettingsModel.DefaultButtonColor;
        }
    }
}
