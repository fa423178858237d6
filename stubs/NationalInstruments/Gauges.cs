// Stand-in for National Instruments Measurement Studio (NationalInstruments.UI.WindowsForms): the tank, gauge,
// knob, thermometer and LED controls. Each keeps its value and paints it plainly. Written from the program's calls.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace NationalInstruments.UI.WindowsForms
{
    /// <summary>A control showing one number on a scale.</summary>
    public abstract class NumericPointer : Control, ISupportInitialize
    {
        private double value;
        private Range range = new Range(0, 10);

        protected NumericPointer()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        public double Value
        {
            get => value;
            set
            {
                double old = this.value;
                this.value = value;
                Invalidate();
                if (old != value) OnValueChanged(old, value);
            }
        }

        public Range Range { get => range; set { range = value ?? throw new ArgumentNullException(nameof(value)); Invalidate(); } }

        public void BeginInit() { }
        public void EndInit() => Invalidate();

        protected virtual void OnValueChanged(double oldValue, double newValue) { }

        /// <summary>Where the value lies on the range, from 0 to 1.</summary>
        internal double Fraction(double v) => range.Interval == 0 ? 0 : Math.Max(0, Math.Min(1, (v - range.Minimum) / range.Interval));

        internal static void FillBar(Graphics g, Rectangle outer, double fraction, Color fill, Color back)
        {
            using (var b = new SolidBrush(back)) g.FillRectangle(b, outer);
            bool horizontal = outer.Width > outer.Height;
            var bar = horizontal
                ? new Rectangle(outer.Left, outer.Top, (int)Math.Round(outer.Width * fraction), outer.Height)
                : new Rectangle(outer.Left, outer.Bottom - (int)Math.Round(outer.Height * fraction), outer.Width, (int)Math.Round(outer.Height * fraction));
            using (var b = new SolidBrush(fill)) if (bar.Width > 0 && bar.Height > 0) g.FillRectangle(b, bar);
            g.DrawRectangle(Pens.DimGray, outer.X, outer.Y, outer.Width - 1, outer.Height - 1);
        }

        /// <summary>Draws a dial: ticks over the arc, a needle at the value.</summary>
        internal void PaintDial(Graphics g, float startAngle, float sweepAngle, Color dial, Color pointer, Color spindle,
            ScaleMajorDivisions major, ScaleRangeFillCollection fills)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            float size = Math.Min(Width, Height) - 4;
            var c = new PointF(Width / 2f, Height / 2f);
            float radius = size / 2;
            using (var b = new SolidBrush(dial)) g.FillEllipse(b, c.X - radius, c.Y - radius, size, size);
            PointF At(double fraction, float r)
            {
                // Angles count counter-clockwise from the positive x axis, as in the designer's Arc values.
                double a = (startAngle + sweepAngle * fraction) * Math.PI / 180;
                return new PointF(c.X + (float)(r * Math.Cos(a)), c.Y - (float)(r * Math.Sin(a)));
            }
            if (fills != null)
                foreach (var f in fills)
                {
                    double f1 = Fraction(f.Range.Minimum), f2 = Fraction(f.Range.Maximum);
                    using (var pen = new Pen(f.Style.Color1, Math.Max(1f, f.Width)))
                    {
                        float r = radius * 0.85f - f.Distance;
                        float a1 = -(startAngle + sweepAngle * (float)f1), sweep = -sweepAngle * (float)(f2 - f1);
                        if (r > 0 && sweep != 0) g.DrawArc(pen, c.X - r, c.Y - r, 2 * r, 2 * r, a1, sweep);
                    }
                }
            double step = major.Interval > 0 ? major.Interval : Axis.NiceStep(Range.Interval / 5);
            if (Range.Interval > 0 && Range.Interval / step <= 200)
                using (var pen = new Pen(major.TickColor, Math.Max(1f, major.LineWidth)))
                    for (double v = Math.Ceiling(Range.Minimum / step) * step; v <= Range.Maximum + step * 1e-9; v += step)
                    {
                        double f = Fraction(v);
                        g.DrawLine(pen, At(f, radius * 0.9f), At(f, radius * 0.9f - Math.Max(2f, major.TickLength)));
                        if (major.LabelVisible)
                        {
                            var font = major.LabelFont ?? Font;
                            string text = major.Label(v);
                            var s = g.MeasureString(text, font);
                            var p = At(f, radius * 0.65f);
                            using (var b = new SolidBrush(major.LabelForeColor)) g.DrawString(text, font, b, p.X - s.Width / 2, p.Y - s.Height / 2);
                        }
                    }
            using (var pen = new Pen(pointer, 3)) g.DrawLine(pen, c, At(Fraction(Value), radius * 0.85f));
            using (var b = new SolidBrush(spindle)) g.FillEllipse(b, c.X - 5, c.Y - 5, 10, 10);
        }
    }

    public class Tank : NumericPointer
    {
        public Tank() { }
        public NumericScalePosition ScalePosition { get; set; }
        public bool ScaleVisible { get; set; } = true;
        /// <summary>
        /// TankStyle, ScalePosition and ToolTipsEnabled are only stored: the tank always fills
        /// royal blue on white, and ScaleVisible shows the value as centred text, where the library
        /// draws the chosen tank style and a numeric scale.
        /// </summary>
        public TankStyle TankStyle { get; set; } = TankStyle.Raised3D;
        public bool ToolTipsEnabled { get; set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var r = new Rectangle(2, 2, Width - 4, Height - 4);
            if (r.Width < 2 || r.Height < 2) return;
            FillBar(e.Graphics, r, Fraction(Value), Color.RoyalBlue, Color.White);
            if (ScaleVisible)
                TextRenderer.DrawText(e.Graphics, Value.ToString("G4"), Font, r, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }
    }

    public class Thermometer : NumericPointer
    {
        public Thermometer() { }
        public string Caption { get; set; } = "";
        public Border Border { get; set; } = Border.None;
        public Font CaptionFont { get; set; }
        public Color CaptionForeColor { get; set; } = Color.Black;
        public Color FillColor { get; set; } = Color.Red;
        public FillStyle FillStyle { get; set; } = FillStyle.Solid;
        public NumericOutOfRangeMode OutOfRangeMode { get; set; }
        public ScaleRangeFillCollection RangeFills { get; } = new ScaleRangeFillCollection();
        /// <summary>
        /// ThermometerStyle, FillStyle and RangeFills are kept but never drawn here, where the
        /// library draws the style, the fill style and the range fills.
        /// </summary>
        public ThermometerStyle ThermometerStyle { get; set; } = ThermometerStyle.Flat;

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            var font = CaptionFont ?? Font;
            int top = Caption.Length > 0 ? font.Height + 2 : 0;
            if (top > 0) TextRenderer.DrawText(g, Caption, font, new Rectangle(0, 0, Width, top), CaptionForeColor, TextFormatFlags.HorizontalCenter);
            var r = new Rectangle(Width / 2 - Math.Max(3, Width / 6), top + 2, 2 * Math.Max(3, Width / 6), Height - top - 4);
            if (r.Height < 2) return;
            bool outside = !Range.Contains(Value);
            FillBar(g, r, Fraction(Value), outside && OutOfRangeMode == NumericOutOfRangeMode.Highlight ? Color.Magenta : FillColor, Color.White);
            Border.Draw(g, ClientRectangle);
        }
    }

    public class Gauge : NumericPointer
    {
        public Gauge()
        {
            MajorDivisions = new ScaleMajorDivisions();
            MinorDivisions = new ScaleMinorDivisions();
        }

        public ScaleMajorDivisions MajorDivisions { get; }
        public ScaleMinorDivisions MinorDivisions { get; }
        public Color DialColor { get; set; } = Color.LightGray;
        public GaugeStyle GaugeStyle { get; set; } = GaugeStyle.SunkenWithThinNeedle;
        public Color PointerColor { get; set; } = Color.Black;
        public Color SpindleColor { get; set; } = Color.Black;
        public ScaleRangeFillCollection RangeFills { get; } = new ScaleRangeFillCollection();
        public Arc ScaleArc { get; set; } = new Arc(225, -270);
        public FormatString ToolTipFormat { get; set; }
        public bool CaptionVisible { get; set; } = true;
        public Color ScaleBaseLineColor { get; set; } = Color.Black;
        public bool ScaleBaseLineVisible { get; set; }
        /// <summary>
        /// GaugeStyle, MinorDivisions, ScaleType, CaptionVisible, ToolTipFormat and the base line
        /// settings are not used when painting in this stub; the library draws by them, a
        /// logarithmic scale included.
        /// </summary>
        public ScaleType ScaleType { get; set; } = ScaleType.Linear;

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (Width < 8 || Height < 8) return;
            PaintDial(e.Graphics, ScaleArc.StartAngle, ScaleArc.SweepAngle, DialColor, PointerColor, SpindleColor, MajorDivisions, RangeFills);
        }
    }

    /// <summary>A dial the user turns with the mouse; each change of value is reported by AfterChangeValue.</summary>
    public class Knob : NumericPointer
    {
        private static readonly Arc Sweep = new Arc(225, -270);
        private readonly ScaleMajorDivisions major = new ScaleMajorDivisions();

        public Knob() { }

        public event EventHandler<AfterChangeNumericValueEventArgs> AfterChangeValue;

        /// <summary>
        /// KnobStyle is only stored; the knob is always painted as the same plain dial, unlike the
        /// library, which draws the chosen style.
        /// </summary>
        public KnobStyle KnobStyle { get; set; } = KnobStyle.RaisedWithThinNeedle3D;
        public Color PointerColor { get; set; } = Color.Black;

        protected override void OnValueChanged(double oldValue, double newValue) =>
            AfterChangeValue?.Invoke(this, new AfterChangeNumericValueEventArgs(oldValue, newValue));

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (Width < 8 || Height < 8) return;
            PaintDial(e.Graphics, Sweep.StartAngle, Sweep.SweepAngle, Color.Gainsboro, PointerColor, Color.DimGray, major, null);
        }

        protected override void OnMouseDown(MouseEventArgs e) { base.OnMouseDown(e); if (e.Button == MouseButtons.Left) Turn(e.Location); }
        protected override void OnMouseMove(MouseEventArgs e) { base.OnMouseMove(e); if (e.Button == MouseButtons.Left) Turn(e.Location); }

        /// <summary>Sets the value under the pointer position on the dial's sweep.</summary>
        private void Turn(Point p)
        {
            double angle = Math.Atan2(Height / 2.0 - p.Y, p.X - Width / 2.0) * 180 / Math.PI;
            double turned = ((angle - Sweep.StartAngle) * Math.Sign(Sweep.SweepAngle) % 360 + 360) % 360;
            double f = turned / Math.Abs(Sweep.SweepAngle);
            if (f > 1) return;
            Value = Range.Minimum + f * Range.Interval;
        }
    }

    /// <summary>An on/off lamp.</summary>
    public class Led : Control, ISupportInitialize
    {
        private bool value;

        public Led()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        public bool Value { get => value; set { this.value = value; Invalidate(); } }
        /// <summary>
        /// BlinkInterval, CaptionPosition and LedStyle are only stored: the lamp is always a flat
        /// circle, lime when on, where the library draws the chosen style.
        /// </summary>
        public TimeSpan BlinkInterval { get; set; } = TimeSpan.FromMilliseconds(500);
        public CaptionPosition CaptionPosition { get; set; }
        public LedStyle LedStyle { get; set; } = LedStyle.Round3D;
        public Color OffColor { get; set; } = Color.DarkGreen;

        public void BeginInit() { }
        public void EndInit() => Invalidate();

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int d = Math.Min(Width, Height) - 2;
            if (d < 2) return;
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
            using (var b = new SolidBrush(value ? Color.Lime : OffColor)) e.Graphics.FillEllipse(b, 1, 1, d, d);
            e.Graphics.DrawEllipse(Pens.DimGray, 1, 1, d, d);
        }
    }
}
