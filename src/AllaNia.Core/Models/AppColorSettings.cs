namespace AllaNia.Core.Models
{
    /// <summary>
    /// The publisher's colours (AppColors.library), as colour strings.
    /// </summary>
    public class AppColorSettings
    {
        public string BackgroundColor { get; set; }
        public string ToolBoxColor { get; set; }
    }
}
