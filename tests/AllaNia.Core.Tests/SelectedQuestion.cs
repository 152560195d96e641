namespace AllaNia.Exam
{
    /// <summary>
    /// ExamManager.cs names the WPF control SelectedQuestion (Exam/SelectedQuestion.xaml.cs) as a
    /// field type; the control itself is WPF and doesn't compile here, so the name alone stands in.
    /// </summary>
    public class SelectedQuestion
    {
    }
}
