#pragma warning disable 436, CS1573
namespace AllaNia.Views
{
    using System.Xml.Serialization;
    using System.Runtime.CompilerServices;
    using Avalonia;
    using Avalonia.Controls;
    using Avalonia.Controls.Metadata;
    using Avalonia.Controls.Primitives;
    using Avalonia.Data;
    using Avalonia.Markup.Xaml;
    using Avalonia.Styling;
    using Avalonia.Interactivity;
    using Avalonia.Layout;
    using Avalonia.Media;
    using Avalonia.Media.Imaging;
    using Avalonia.Platform;
    using Avalonia.Threading;
    using AllaNia.Models;

    public class ToolBoxView : Avalonia.Controls.UserControl
    {
        public ToolBoxView()
        {
            this.InitializeComponent();
            AppSettingsModel.SetBg(this.FindControl<Border>("mainBorder"));
        }

        private void BtnShapes_OnClick(object sender, RoutedEventArgs e)
        {
            this.FindControl<Border>("thicknessBox").IsVisible = false;
            this.FindControl<Button>("btnThicknessBox").Foreground = AppSettingsModel.DefaultButtonColor;
            this.FindControl<Border>("eraserThicknessBox").IsVisible = false;
            var border = this.FindControl<Border>("shapeComboBox");
            border.IsVisible = !border.IsVisible;
            SetColor((Button)sender, border.IsVisible);
        }

        private void BtnPalette_OnClick(object sender, RoutedEventArgs e)
        {
            var border = this.FindControl<Border>("colorSelectTool");
            border.IsVisible = !border.IsVisible;
            SetColor((Button)sender, border.IsVisible);
        }

        private void BtnThickness_OnClick(object sender, RoutedEventArgs e)
        {
            this.FindControl<Border>("shapeComboBox").IsVisible = false;
            this.FindControl<Button>("btnShapes").Foreground = AppSettingsModel.DefaultButtonColor;
            this.FindControl<Border>("eraserThicknessBox").IsVisible = false;
            var border = this.FindControl<Border>("thicknessBox");
            border.IsVisible = !border.IsVisible;
            SetColor((Button)sender, border.IsVisible);
        }

        private void SetColor(Button btn, bool isVisible)
        {
            btn.Foreground = isVisible ? AppSettingsModel.ActiveButtonColor : AppSettingsModel.DefaultButtonColor;
        }

        private void BtnEraser_OnClick(object sender, RoutedEventArgs e)
        {
            this.FindControl<Border>("shapeComboBox").IsVisible = false;
            this.FindControl<Button>("btnShapes").Foreground = AppSettingsModel.DefaultButtonColor;
            this.FindControl<Border>("thicknessBox").IsVisible = false;
            this.FindControl<Button>("btnThicknessBox").Foreground = AppSettingsModel.DefaultButtonColor;
        }
        
        
        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
        }
    }
}
#pragma warning restore 436, CS1573
