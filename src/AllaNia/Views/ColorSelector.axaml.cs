/*
 * After the markup loads, builds one 30×30 button per colour of _colors inside the "colors" panel.
 * Each click stores that colour in the shared AppSettingsModel.SelectedColor, which new pen
 * strokes read, and then raises ColorSelected.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using AllaNia.Events;
using AllaNia.Models;

namespace AllaNia.Views
{
    /// <summary>
    /// The pen colours of the drawing toolbox; a click sets AppSettingsModel.SelectedColor.
    /// </summary>
    public class ColorSelector : UserControl
    {
        private static readonly Color[] _colors =
        {
            Colors.Black, Colors.White, Colors.Red, Colors.Orange, Colors.Yellow, Colors.Green,
            Colors.DeepSkyBlue, Colors.Blue, Colors.Purple, Colors.Brown
        };

        public event ColorSelectedEventHandler ColorSelected;

        public ColorSelector()
        {
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);

            var panel = this.FindControl<WrapPanel>("colors");
            foreach (var color in _colors)
            {
                var button = new Button
                {
                    Width = 30,
                    Height = 30,
                    Margin = new Avalonia.Thickness(2),
                    Background = new SolidColorBrush(color),
                    Tag = color
                };
                button.Click += (sender, e) =>
                {
                    AppSettingsModel.SelectedColor = color;
                    ColorSelected?.Invoke(color);
                };
                panel.Children.Add(button);
            }
        }
    }
}
