/*
 * Shapes the drawing tool can draw; AppSettingsModel.SelectedShape starts at Line.
 */
namespace AllaNia.Core.Enums
{
    public enum Shapes
    {
        Line,
        Circle,
        Triangle,
        Square,
        Rectangle,
        Pentagon,
        Hexagon,
        Star,
        PolyLine,
        Freehand
    }
}
