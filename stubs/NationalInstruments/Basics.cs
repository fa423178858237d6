// Stand-in for National Instruments Measurement Studio (NationalInstruments.UI): the value types, styles,
// enumerations and event arguments that the program's graphs and gauges use. Written from the program's calls.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;

namespace NationalInstruments.UI
{
    /// <summary>A closed numeric interval.</summary>
    public class Range : ICloneable
    {
        public Range(double minimum, double maximum)
        {
            // The bounds are kept in order, so a range given from its upper end is the same range.
            Minimum = Math.Min(minimum, maximum);
            Maximum = Math.Max(minimum, maximum);
        }

        public double Minimum { get; }
        public double Maximum { get; }
        internal double Interval => Maximum - Minimum;
        internal bool Contains(double v) => v >= Minimum && v <= Maximum;

        public object Clone() => new Range(Minimum, Maximum);
        public override string ToString() => Minimum.ToString(CultureInfo.CurrentCulture) + ", " + Maximum.ToString(CultureInfo.CurrentCulture);
    }

    public class Arc
    {
        public Arc(float startAngle, float sweepAngle) { StartAngle = startAngle; SweepAngle = sweepAngle; }
        internal float StartAngle { get; }
        internal float SweepAngle { get; }
    }

    public enum FormatStringMode { Numeric = 0 }

    /// <summary>A .NET numeric format string.</summary>
    public class FormatString
    {
        public FormatString(FormatStringMode mode, string format) { Mode = mode; Format = format; }
        internal FormatStringMode Mode { get; }
        internal string Format { get; }
        internal string FormatDouble(double v)
        {
            try { return v.ToString(Format, CultureInfo.CurrentCulture); }
            catch (FormatException) { return v.ToString(CultureInfo.CurrentCulture); }
        }
    }

    /// <summary>How a number typed into an axis end label is formatted.</summary>
    public class NumericFormatMode
    {
        private readonly string format;
        private NumericFormatMode(string format) { this.format = format; }
        public static NumericFormatMode CreateGenericMode(string format) => new NumericFormatMode(format);
        public static NumericFormatMode CreateSimpleDoubleMode(int digitsOfPrecision) => new NumericFormatMode("F" + digitsOfPrecision.ToString(CultureInfo.InvariantCulture));
        internal string Format(double v) => v.ToString(format, CultureInfo.CurrentCulture);
    }

    public enum BoundsAlignment { None = 0, TopLeft, TopCenter, TopRight, MiddleCenter, MiddleRight, BottomCenter, Auto }

    /// <summary>Where an annotation caption sits: relative to the shape (alignment) plus an offset in pixels.</summary>
    public class AnnotationCaptionAlignment
    {
        public AnnotationCaptionAlignment(BoundsAlignment alignment, float xOffset, float yOffset)
        {
            Alignment = alignment; XOffset = xOffset; YOffset = yOffset;
        }
        internal BoundsAlignment Alignment { get; }
        public float XOffset { get; }
        public float YOffset { get; }
    }

    [Flags]
    public enum GraphInteractionModes
    {
        None = 0, ZoomXY = 1, ZoomRectangle = 2, ZoomAroundPoint = 4, ZoomToRectangle = 8, Pan = 16,
        DragCursor = 32, DragRectangleCursor = 64, EditRange = 128, DragAnnotationCaption = 256
    }

    public enum GraphDefaultInteractionMode
    {
        ZoomXY = 0, ZoomX, ZoomY, ZoomAroundPoint, ZoomIn, PanX, ZoomRectangle, Cursor, DragCursor, DragRectangleCursor, PointSelection, None
    }

    public enum AnnotationZOrder { OverData = 0, OverAxes = 1 }
    public enum AnnotationToolTipMode { CaptionAndCoordinates = 0, MoveAndEdit = 1 }
    public enum CursorCrosshairMode { None = 0, NoCrosshair, OnAxis, Short, Target }
    public enum CursorSnapMode { Floating = 0, NearestPoint, ToPlot, FreeMove, NextData }
    public enum ColorPrecedence { UserColor = 0, UserDefinedColor = 1 }
    public enum AxisMode { Fixed = 0, AutoScaleLoose, AutoScaleExact, AutoScaleVisibleExact }
    public enum XAxisPosition { Bottom = 0, Top = 1 }
    public enum YAxisPosition { Left = 0, Right = 1 }
    public enum XYCursorLabelDisplay { None = 0, CaptionAndPosition, HideBoth }
    public enum NumericScalePosition { Left = 0, Right, BottomOrRight }
    public enum ImageAlignment { TopLeft = 0, BottomLeft }
    public enum CaptionPosition { Left = 0 }
    public enum CustomDivisionDisplayStyle { ShowValue = 0, TickAndLine }
    public enum NumericOutOfRangeMode { Highlight = 0 }
    public enum ScaleInteractionMode { None = 0, Disabled }

    /// <summary>Base of the named style objects (LineStyle.Dot, PointStyle.None ...).</summary>
    public abstract class NamedStyle
    {
        internal NamedStyle(string name) { Name = name; }
        internal string Name { get; }
        public override string ToString() => Name;
    }

    public sealed class LineStyle : NamedStyle
    {
        private LineStyle(string n, DashStyle? dash) : base(n) { Dash = dash; }
        internal DashStyle? Dash { get; }
        public static readonly LineStyle None = new LineStyle("None", null);
        public static readonly LineStyle Dot = new LineStyle("Dot", DashStyle.Dot);
        internal static readonly LineStyle Solid = new LineStyle("Solid", DashStyle.Solid);
    }

    public sealed class PointStyle : NamedStyle
    {
        private PointStyle(string n) : base(n) { }
        public static readonly PointStyle None = new PointStyle("None");
        public static readonly PointStyle SolidCircle = new PointStyle("SolidCircle");
        public static readonly PointStyle Cross = new PointStyle("Cross");
        public static readonly PointStyle SolidDiamond = new PointStyle("SolidDiamond");
    }

    public sealed class FillStyle : NamedStyle
    {
        private FillStyle(string n) : base(n) { }
        public static readonly FillStyle None = new FillStyle("None");
        public static readonly FillStyle Solid = new FillStyle("Solid");
        public static readonly FillStyle VerticalGradient = new FillStyle("VerticalGradient");
        public static readonly FillStyle HorizontalGradient = new FillStyle("HorizontalGradient");

        internal Brush CreateBrush(Color color, RectangleF bounds)
        {
            if (this == None) return null;
            if (this == Solid || bounds.Width <= 0 || bounds.Height <= 0) return new SolidBrush(color);
            var mode = this == VerticalGradient ? LinearGradientMode.Vertical : LinearGradientMode.Horizontal;
            return new LinearGradientBrush(bounds, color, Color.FromArgb(color.A / 4, color), mode);
        }
    }

    public sealed class Border : NamedStyle
    {
        private Border(string n, Color? c, DashStyle dash) : base(n) { LineColor = c; Dash = dash; }
        internal Color? LineColor { get; }
        internal DashStyle Dash { get; }
        public static readonly Border None = new Border("None", null, DashStyle.Solid);
        public static readonly Border Dotted = new Border("Dotted", Color.Gray, DashStyle.Dot);
        public static readonly Border Dashed = new Border("Dashed", Color.Gray, DashStyle.Dash);
        public static readonly Border Etched = new Border("Etched", Color.DarkGray, DashStyle.Solid);
        public static readonly Border SolidBlack = new Border("SolidBlack", Color.Black, DashStyle.Solid);
        public static readonly Border SunkenLite = new Border("SunkenLite", Color.Gray, DashStyle.Solid);

        internal void Draw(Graphics g, Rectangle r)
        {
            if (LineColor == null || r.Width <= 1 || r.Height <= 1) return;
            using (var p = new Pen(LineColor.Value) { DashStyle = Dash })
                g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1);
        }
    }

    public sealed class ArrowStyle : NamedStyle
    {
        private ArrowStyle(string n) : base(n) { }
        public static readonly ArrowStyle None = new ArrowStyle("None");
        public static readonly ArrowStyle SolidStealth = new ArrowStyle("SolidStealth");
        public static readonly ArrowStyle Open = new ArrowStyle("Open");
    }

    public sealed class ShapeStyle : NamedStyle
    {
        private ShapeStyle(string n) : base(n) { }
        public static readonly ShapeStyle None = new ShapeStyle("None");
        public static readonly ShapeStyle Oval = new ShapeStyle("Oval");
        public static readonly ShapeStyle Rectangle = new ShapeStyle("Rectangle");
    }

    public sealed class ScaleType : NamedStyle
    {
        private ScaleType(string n) : base(n) { }
        public static readonly ScaleType Linear = new ScaleType("Linear");
        public static readonly ScaleType Logarithmic = new ScaleType("Logarithmic");
    }

    public sealed class TankStyle : NamedStyle
    {
        private TankStyle(string n) : base(n) { }
        public static readonly TankStyle Raised3D = new TankStyle("Raised3D");
    }

    public sealed class GaugeStyle : NamedStyle
    {
        private GaugeStyle(string n) : base(n) { }
        public static readonly GaugeStyle SunkenWithThinNeedle = new GaugeStyle("SunkenWithThinNeedle");
        public static readonly GaugeStyle SunkenWithThinNeedle3D = new GaugeStyle("SunkenWithThinNeedle3D");
    }

    public sealed class KnobStyle : NamedStyle
    {
        private KnobStyle(string n) : base(n) { }
        public static readonly KnobStyle RaisedWithThinNeedle3D = new KnobStyle("RaisedWithThinNeedle3D");
    }

    public sealed class LedStyle : NamedStyle
    {
        private LedStyle(string n) : base(n) { }
        public static readonly LedStyle Round3D = new LedStyle("Round3D");
    }

    public sealed class ThermometerStyle : NamedStyle
    {
        private ThermometerStyle(string n) : base(n) { }
        public static readonly ThermometerStyle Flat = new ThermometerStyle("Flat");
    }

    /// <summary>How a ScaleRangeFill is coloured: one colour, or a blend from one colour to another.</summary>
    public class ScaleRangeFillStyle
    {
        private ScaleRangeFillStyle(Color c1, Color c2, double point) { Color1 = c1; Color2 = c2; BlendPoint = point; }
        internal Color Color1 { get; }
        internal Color Color2 { get; }
        internal double BlendPoint { get; }
        public static ScaleRangeFillStyle CreateSolidStyle(Color color) => new ScaleRangeFillStyle(color, color, 0.5);
        public static ScaleRangeFillStyle CreateGradientStyle(Color color1, Color color2, double blendPoint) => new ScaleRangeFillStyle(color1, color2, blendPoint);
    }

    public class ActionEventArgs : EventArgs
    {
        public ActionEventArgs() { }
    }

    public class XYPlotDataChangedEventArgs : EventArgs
    {
        public XYPlotDataChangedEventArgs(XYPlot plot) { Plot = plot; }
        internal XYPlot Plot { get; }
    }

    public class AfterMoveXYCursorEventArgs : EventArgs
    {
        public AfterMoveXYCursorEventArgs(double xPosition, double yPosition) { XPosition = xPosition; YPosition = yPosition; }
        public double XPosition { get; }
        public double YPosition { get; }
    }

    public class AfterChangeNumericValueEventArgs : EventArgs
    {
        public AfterChangeNumericValueEventArgs(double oldValue, double newValue) { OldValue = oldValue; NewValue = newValue; }
        internal double OldValue { get; }
        internal double NewValue { get; }
    }
}
