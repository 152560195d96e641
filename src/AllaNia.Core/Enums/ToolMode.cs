/*
 * Drawing tools on the board; AppSettingsModel.CurrentToolMode starts at Default.
 */
namespace AllaNia.Core.Enums
{
    public enum ToolMode
    {
        Default,
        Pen,
        Marker,
        Eraser,
        Shapes,
        Select,
        Crop
    }
}
