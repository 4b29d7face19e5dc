// Stands in for Telerik Reporting's Telerik.Reporting.Drawing: the units, sizes and styles that the
// report designers set. The PDF renderer (Processing) reads them to place and paint the items.
using System;

namespace Telerik.Reporting.Drawing
{
    /// <summary>
    /// Only points, centimetres and millimetres exist here, while Telerik's UnitType also has
    /// inches, pixels and others. Unit here also has no arithmetic or parsing.
    /// </summary>
    public enum UnitType { Point, Cm, Mm }

    public struct Unit
    {
        private Unit(double value, UnitType type) { Value = value; Type = type; }

        public double Value { get; }
        public UnitType Type { get; }

        public static Unit Cm(double value) => new Unit(value, UnitType.Cm);
        public static Unit Mm(double value) => new Unit(value, UnitType.Mm);
        public static Unit Point(double value) => new Unit(value, UnitType.Point);

        /// <summary>The length in PDF points (1/72 inch).</summary>
        internal double Points =>
            Type == UnitType.Cm ? Value * 72 / 2.54 : Type == UnitType.Mm ? Value * 72 / 25.4 : Value;
    }

    public struct SizeU
    {
        public SizeU(Unit width, Unit height) { Width = width; Height = height; }
        public Unit Width { get; }
        public Unit Height { get; }
    }

    public struct PointU
    {
        public PointU(Unit x, Unit y) { X = x; Y = y; }
        public Unit X { get; }
        public Unit Y { get; }
    }

    public struct MarginsU
    {
        public MarginsU(Unit left, Unit right, Unit top, Unit bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public Unit Left { get; }
        public Unit Right { get; }
        public Unit Top { get; }
        public Unit Bottom { get; }
    }

    public enum BorderType { None, Solid, Dashed, Dotted, Double }
    public enum HorizontalAlign { Left, Center, Right }
    public enum VerticalAlign { Top, Middle, Bottom }
    public enum ImageSizeMode { Normal, Stretch, ScaleProportional }
    public enum LineStyle { Solid, Dashed, Dotted }

    /// <summary>A value for each side, with Default for the sides left unset.</summary>
    public class Sides<T> where T : struct
    {
        public T? Default { get; set; }
        public T? Left { get; set; }
        public T? Right { get; set; }
        public T? Top { get; set; }
        public T? Bottom { get; set; }
    }

    public class BorderColor : Sides<System.Drawing.Color> { }
    public class BorderStyle : Sides<BorderType> { }
    public class BorderWidth : Sides<Unit> { }

    public class Padding
    {
        public Unit Left { get; set; }
        public Unit Right { get; set; }
        public Unit Top { get; set; }
        public Unit Bottom { get; set; }
    }

    public class Font
    {
        public string Name { get; set; }
        public Unit Size { get; set; } = Unit.Point(10);
        public bool Bold { get; set; }
    }

    public class Style
    {
        public bool Visible { get; set; } = true;
        public System.Drawing.Color Color { get; set; }
        public System.Drawing.Color BackgroundColor { get; set; }
        public System.Drawing.Color LineColor { get; set; }
        public LineStyle LineStyle { get; set; }
        public Unit LineWidth { get; set; } = Unit.Point(1);
        public BorderColor BorderColor { get; } = new BorderColor();
        public BorderStyle BorderStyle { get; } = new BorderStyle();
        public BorderWidth BorderWidth { get; } = new BorderWidth();
        public Padding Padding { get; } = new Padding();
        public Font Font { get; } = new Font();
        public HorizontalAlign TextAlign { get; set; }
        public VerticalAlign VerticalAlign { get; set; }
    }

    public interface ISelector { }

    public class TypeSelector : ISelector
    {
        public TypeSelector(Type type) { Type = type; }
        public Type Type { get; }
    }

    /// <summary>A style for the items its selectors pick (kept with the report's style sheet).</summary>
    public class StyleRule
    {
        public ObjectCollection<ISelector> Selectors { get; } = new ObjectCollection<ISelector>();
        public Style Style { get; } = new Style();
    }
}

namespace Telerik.Reporting.Drawing.Shapes
{
    public enum LineDirection { NS, EW }

    public interface IShapeType { }

    public class LineShape : IShapeType
    {
        public LineShape(LineDirection direction) { Direction = direction; }
        public LineDirection Direction { get; }
    }
}
