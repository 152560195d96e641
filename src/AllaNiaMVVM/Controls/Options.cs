using Avalonia;
using Avalonia.Controls;
using AllaNia.Models;

namespace AllaNia.Controls
{
    /// <summary>
    /// The answer options of the current question in the test tools.
    /// </summary>
    public class Options : UserControl
    {
        public static readonly StyledProperty<Question> QuestionProperty =
            AvaloniaProperty.Register<Options, Question>(nameof(Question));

        public Question Question
        {
            get => GetValue(QuestionProperty);
            set => SetValue(QuestionProperty, value);
        }
    }
}
