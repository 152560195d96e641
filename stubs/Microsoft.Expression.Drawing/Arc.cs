// Stands in for Microsoft.Expression.Shapes.Arc of the Blend SDK drawing library: a ring segment from
// StartAngle to EndAngle (degrees, clockwise from 12 o'clock) of width ArcThickness.
using System;
using System.Windows;
using System.Windows.Markup;
using System.Windows.Media;
using System.Windows.Shapes;

[assembly: XmlnsDefinition("http://schemas.microsoft.com/expression/2010/drawing", "Microsoft.Expression.Shapes")]
[assembly: XmlnsDefinition("http://schemas.microsoft.com/expression/2010/drawing", "Microsoft.Expression.Media")]

namespace Microsoft.Expression.Media
{
    public enum UnitType
    {
        Pixel,
        Percent
    }
}

namespace Microsoft.Expression.Shapes
{
    using Microsoft.Expression.Media;

    public sealed class Arc : Shape
    {
        public static readonly DependencyProperty StartAngleProperty = DependencyProperty.Register("StartAngle",
            typeof(double), typeof(Arc), new FrameworkPropertyMetadata(0d, FrameworkPropertyMetadataOptions.AffectsRender));
        public static readonly DependencyProperty EndAngleProperty = DependencyProperty.Register("EndAngle",
            typeof(double), typeof(Arc), new FrameworkPropertyMetadata(90d, FrameworkPropertyMetadataOptions.AffectsRender));
        public static readonly DependencyProperty ArcThicknessProperty = DependencyProperty.Register("ArcThickness",
            typeof(double), typeof(Arc), new FrameworkPropertyMetadata(0d, FrameworkPropertyMetadataOptions.AffectsRender));
        public static readonly DependencyProperty ArcThicknessUnitProperty = DependencyProperty.Register("ArcThicknessUnit",
            typeof(UnitType), typeof(Arc), new FrameworkPropertyMetadata(UnitType.Pixel, FrameworkPropertyMetadataOptions.AffectsRender));

        public double StartAngle { get { return (double)GetValue(StartAngleProperty); } set { SetValue(StartAngleProperty, value); } }
        public double EndAngle { get { return (double)GetValue(EndAngleProperty); } set { SetValue(EndAngleProperty, value); } }
        public double ArcThickness { get { return (double)GetValue(ArcThicknessProperty); } set { SetValue(ArcThicknessProperty, value); } }
        public UnitType ArcThicknessUnit { get { return (UnitType)GetValue(ArcThicknessUnitProperty); } set { SetValue(ArcThicknessUnitProperty, value); } }

        protected override Geometry DefiningGeometry
        {
            get
            {
                double w = double.IsNaN(Width) ? ActualWidth : Width, h = double.IsNaN(Height) ? ActualHeight : Height;
                double rx = w / 2, ry = h / 2;
                double t = ArcThicknessUnit == UnitType.Percent ? Math.Min(rx, ry) * ArcThickness : ArcThickness;
                double sweep = Math.Min(Math.Abs(EndAngle - StartAngle), 359.99);
                var large = sweep > 180;
                var geometry = new StreamGeometry();
                using (var ctx = geometry.Open())
                {
                    ctx.BeginFigure(Point(rx, ry, rx, ry, StartAngle), true, true);
                    ctx.ArcTo(Point(rx, ry, rx, ry, StartAngle + sweep), new Size(rx, ry), 0, large, SweepDirection.Clockwise, true, false);
                    ctx.LineTo(Point(rx, ry, rx - t, ry - t, StartAngle + sweep), true, false);
                    ctx.ArcTo(Point(rx, ry, rx - t, ry - t, StartAngle), new Size(rx - t, ry - t), 0, large, SweepDirection.Counterclockwise, true, false);
                }
                geometry.Freeze();
                return geometry;
            }
        }

        private static Point Point(double cx, double cy, double rx, double ry, double angle)
        {
            var radians = angle * Math.PI / 180;
            return new Point(cx + rx * Math.Sin(radians), cy - ry * Math.Cos(radians));
        }
    }
}
