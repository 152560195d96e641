/*
 * Holds a crop rectangle together with the sizes of the image and the canvas it is measured
 * against. CropColorSetting's four byte channels have no access modifier, so they are private to
 * that class.
 */
using SkiaSharp;

namespace AllaNia.Models
{
    public class CropSetting
    {
        public double X { get; set; }
        public double Y { get; set; }
        public double Height { get; set; }
        public double Width { get; set; }
        public double ImageHeight { get; set; }
        public double ImageWidht { get; set; }
        public double CanvasHeight { get; set; }
        public double CanvasWidth { get; set; }
    }
    public class CropColorSetting
    {
        byte Red { get; set; }
        byte Green { get; set; }
        byte Blue { get; set; }
        byte Alpa { get; set; }
    }
}
