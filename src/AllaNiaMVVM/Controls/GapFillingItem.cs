using Avalonia.Controls;
using Avalonia.Layout;
using Avalonia.Media;
using AllaNia.Models;

namespace AllaNia.Controls
{
    /// <summary>
    /// A gap of a gap-filling question: its button shows or hides the answer. A Default item's
    /// button and answer are placed by the caller; other items hold both.
    /// </summary>
    public class GapFillingItem : UserControl
    {
        public Button gapFillingBtn;
        public Border answerBorder;

        public GapFillingItem(GapFillingItemModel model)
        {
            answerBorder = new Border
            {
                IsVisible = false,
                Background = Brushes.White,
                BorderBrush = AppSettingsModel.DefaultButtonColor,
                BorderThickness = new Avalonia.Thickness(1),
                Child = new TextBlock { Text = model.Answer, FontSize = 20 }
            };
            gapFillingBtn = new Button { Content = "?", Classes = { "HomePageButton" } };
            gapFillingBtn.Click += (sender, e) => answerBorder.IsVisible = !answerBorder.IsVisible;

            if (model.Type != GapFillingItemTypes.Default)
            {
                Content = new StackPanel
                {
                    Orientation = Orientation.Horizontal,
                    Children = { gapFillingBtn, answerBorder }
                };
            }
        }
    }
}
