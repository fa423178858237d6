// Stand-in for National Instruments Measurement Studio (NationalInstruments.UI.WindowsForms): the scatter graph
// control. It holds plots, axes, cursors and annotations, paints them plainly, and zooms, pans and moves cursors
// with the mouse, raising the events the program handles. Written from the program's calls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Windows.Forms;

namespace NationalInstruments.UI.WindowsForms
{
    public abstract class Graph : Control, ISupportInitialize
    {
        private string caption = "";
        private Border border = Border.None;
        private Border plotAreaBorder = Border.None;
        private Color plotAreaColor = Color.White;

        protected Graph()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        public string Caption { get => caption; set { caption = value ?? ""; Invalidate(); } }
        public Color CaptionForeColor { get; set; } = Color.Black;
        public Color CaptionBackColor { get; set; } = Color.Transparent;
        public Font CaptionFont { get; set; }
        public bool CaptionVisible { get; set; } = true;
        public Border Border { get => border; set { border = value ?? Border.None; Invalidate(); } }
        public Color PlotAreaColor { get => plotAreaColor; set { plotAreaColor = value; Invalidate(); } }
        public Border PlotAreaBorder { get => plotAreaBorder; set { plotAreaBorder = value ?? Border.None; Invalidate(); } }
        public Image PlotAreaImage { get; set; }
        public ImageAlignment PlotAreaImageAlignment { get; set; }
        public Color SelectionColor { get; set; } = Color.Gray;
        /// <summary>
        /// Stored but never read in this stub, so plots keep the colors they were given; in
        /// Measurement Studio, setting this makes the graph give each added plot a distinct color
        /// of its own.
        /// </summary>
        public bool UseColorGenerator { get; set; }
        /// <summary>
        /// Stored but never read in this stub, so every zoom jumps straight to its new ranges; in
        /// Measurement Studio this setting animates the change from the old ranges to the new ones.
        /// </summary>
        public bool ZoomAnimation { get; set; }
        /// <summary>
        /// In this stub the value is only compared with None, when the left button goes down in the
        /// plot area, so any other value lets every gesture of InteractionModeDefault through; in
        /// Measurement Studio these flags list which interactions the user may perform at all.
        /// </summary>
        public GraphInteractionModes InteractionMode { get; set; } = GraphInteractionModes.ZoomXY;
        public GraphDefaultInteractionMode InteractionModeDefault { get; set; } = GraphDefaultInteractionMode.ZoomXY;

        public void BeginInit() { }
        public void EndInit() => Invalidate();

        /// <summary>Ends a batch of changes: the graph is repainted.</summary>
        public void EndUpdate() => Invalidate();

        /// <summary>The graph as it would appear on screen.</summary>
        public Image ToImage()
        {
            var bmp = new Bitmap(Math.Max(1, Width), Math.Max(1, Height));
            using (var g = Graphics.FromImage(bmp))
            {
                g.Clear(BackColor.A == 0 ? Color.White : BackColor);
                PaintGraph(g);
            }
            return bmp;
        }

        public void ToClipboard()
        {
            Clipboard.SetImage(ToImage());
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            PaintGraph(e.Graphics);
        }

        internal abstract void PaintGraph(Graphics g);
    }

    public abstract class XYGraph : Graph
    {
        private const int AxisBand = 40;
        private readonly Dictionary<Axis, KeyValuePair<AxisMode, Range>> beforeZoom = new Dictionary<Axis, KeyValuePair<AxisMode, Range>>();
        private Point dragStart;
        private Rectangle dragRect;
        private bool dragging, moved;
        private XYCursor dragCursor;

        protected XYGraph()
        {
            XAxes = new XAxisCollection(this, a => a.DataSpan = Span);
            YAxes = new YAxisCollection(this, a => a.DataSpan = Span);
            Cursors = new XYCursorCollection(this);
            Annotations = new XYAnnotationCollection(this);
        }

        public XAxisCollection XAxes { get; }
        public YAxisCollection YAxes { get; }
        public XYCursorCollection Cursors { get; }
        public XYAnnotationCollection Annotations { get; }

        public event MouseEventHandler PlotAreaMouseDown;
        public event EventHandler<ActionEventArgs> Zoom;
        public event EventHandler<ActionEventArgs> Pan;
        public event EventHandler<ActionEventArgs> ZoomPanReset;

        internal abstract IEnumerable<XYPlot> AllPlots { get; }

        /// <summary>The plot area in client coordinates.</summary>
        public Rectangle PlotAreaBounds
        {
            get
            {
                int top = 6, bottom = 6, left = 6, right = 10;
                if (CaptionVisible && Caption.Length > 0) top += (CaptionFont ?? Font).Height + 4;
                foreach (var a in XAxes.Where(a => a.Visible)) { if (a.Position == XAxisPosition.Top) top += AxisBand; else bottom += AxisBand; }
                foreach (var a in YAxes.Where(a => a.Visible)) { if (a.Position == YAxisPosition.Right) right += AxisBand + 10; else left += AxisBand + 10; }
                return new Rectangle(left, top, Math.Max(1, Width - left - right), Math.Max(1, Height - top - bottom));
            }
        }

        /// <summary>Shows the given data rectangle of a plot: its axes get these ranges and stop scaling themselves.</summary>
        public void ZoomXY(XYPlot plot, double x, double y, double width, double height)
        {
            if (plot == null) throw new ArgumentNullException(nameof(plot));
            SetFixed(AxisOf(plot), new Range(x, x + width));
            SetFixed(AxisOf(plot, true), new Range(y, y + height));
        }

        /// <summary>Puts back the axis ranges from before the first zoom or pan made with the mouse.</summary>
        public void ResetZoomPan()
        {
            foreach (var kv in beforeZoom)
            {
                kv.Key.Range = kv.Value.Value;
                kv.Key.Mode = kv.Value.Key;
            }
            beforeZoom.Clear();
            Invalidate();
            ZoomPanReset?.Invoke(this, new ActionEventArgs());
        }

        /// <summary>Empties every plot.</summary>
        public void ClearData()
        {
            foreach (var p in AllPlots.ToList()) p.ClearData();
        }

        /// <summary>The visible plot drawn nearest to a client point (within a few pixels), with the data point there;
        /// null and NaN when there is none.</summary>
        public XYPlot GetPlotAt(int x, int y, out double xValue, out double yValue)
        {
            xValue = double.NaN;
            yValue = double.NaN;
            var area = PlotAreaBounds;
            XYPlot hit = null;
            double best = 5 * 5;
            foreach (var p in AllPlots.Where(p => p.Visible))
            {
                var xa = AxisOf(p); var ya = AxisOf(p, true);
                if (xa == null || ya == null) continue;
                p.Snapshot(out var xs, out var ys);
                for (int i = 0; i < xs.Length; i++)
                {
                    var pt = ToScreen(xa, ya, area, xs[i], ys[i]);
                    double d = (pt.X - x) * (pt.X - x) + (pt.Y - y) * (pt.Y - y);
                    if (d <= best) { best = d; hit = p; xValue = xs[i]; yValue = ys[i]; }
                }
            }
            return hit;
        }

        /// <summary>The visible annotation whose marker or caption lies under a client point, or null.</summary>
        public XYAnnotation GetAnnotationAt(int x, int y)
        {
            var area = PlotAreaBounds;
            using (var g = CreateGraphics())
            {
                for (int i = Annotations.Count - 1; i >= 0; i--)
                {
                    var a = Annotations[i];
                    if (!a.Visible) continue;
                    foreach (var r in AnnotationHitBoxes(g, a, area))
                        if (r.Contains(x, y)) return a;
                }
            }
            return null;
        }

        // ------------------------------------------------------------- geometry

        internal Axis AxisOf(XYPlot p, bool y = false) =>
            y ? (Axis)(p.YAxis ?? YAxes.FirstOrDefault()) : (p.XAxis ?? XAxes.FirstOrDefault());

        private Axis AxisOf(XYAnnotation a, bool y) =>
            y ? (Axis)(a.YAxis ?? YAxes.FirstOrDefault()) : (a.XAxis ?? XAxes.FirstOrDefault());

        /// <summary>The span of the data on an axis, or null when no plot on it has finite data.</summary>
        private Range Span(Axis axis, bool visibleOnly)
        {
            double min = double.PositiveInfinity, max = double.NegativeInfinity;
            bool isY = axis is YAxis;
            foreach (var p in AllPlots.ToArray())
            {
                if (visibleOnly && !p.Visible) continue;
                if (AxisOf(p, isY) != axis) continue;
                var values = isY ? p.GetYData() : p.GetXData();
                for (int i = 0; i < values.Length; i++)
                {
                    double v = values[i];
                    if (double.IsNaN(v) || double.IsInfinity(v)) continue;
                    if (v < min) min = v;
                    if (v > max) max = v;
                }
            }
            if (min > max) return null;
            if (min == max) { double pad = min == 0 ? 1 : Math.Abs(min) * 0.05; min -= pad; max += pad; }
            return new Range(min, max);
        }

        internal void OnPlotData(XYPlot plot)
        {
            foreach (var a in XAxes) a.DataDirty = true;
            foreach (var a in YAxes) a.DataDirty = true;
            Invalidate();
        }

        private static double Fraction(Axis a, double v)
        {
            var r = a.Range;
            double f;
            if (a.ScaleType == ScaleType.Logarithmic && r.Minimum > 0 && v > 0)
                f = (Math.Log10(v) - Math.Log10(r.Minimum)) / (Math.Log10(r.Maximum) - Math.Log10(r.Minimum));
            else
                f = r.Interval == 0 ? 0.5 : (v - r.Minimum) / r.Interval;
            return a.Inverted ? 1 - f : f;
        }

        private static double FromFraction(Axis a, double f)
        {
            var r = a.Range;
            if (a.Inverted) f = 1 - f;
            if (a.ScaleType == ScaleType.Logarithmic && r.Minimum > 0)
                return Math.Pow(10, Math.Log10(r.Minimum) + f * (Math.Log10(r.Maximum) - Math.Log10(r.Minimum)));
            return r.Minimum + f * r.Interval;
        }

        private static PointF ToScreen(Axis xa, Axis ya, Rectangle area, double x, double y)
        {
            double fx = Fraction(xa, x), fy = Fraction(ya, y);
            return new PointF((float)Clamp(area.Left + fx * area.Width), (float)Clamp(area.Bottom - fy * area.Height));
        }

        private static double Clamp(double v) => Math.Max(-1e6, Math.Min(1e6, double.IsNaN(v) ? -1e6 : v));

        private void ToData(Point p, Rectangle area, Axis xa, Axis ya, out double x, out double y)
        {
            x = FromFraction(xa, (p.X - area.Left) / (double)area.Width);
            y = FromFraction(ya, (area.Bottom - p.Y) / (double)area.Height);
        }

        private void SetFixed(Axis a, Range r)
        {
            if (a == null) return;
            if (!beforeZoom.ContainsKey(a)) beforeZoom[a] = new KeyValuePair<AxisMode, Range>(a.Mode, a.Range);
            a.Mode = AxisMode.Fixed;
            a.Range = r;
        }

        private static IEnumerable<double> Ticks(Axis a, ScaleDivisions d, int count)
        {
            var r = a.Range;
            if (!(r.Interval > 0)) yield break;
            double step = d.Interval > 0 ? d.Interval : Axis.NiceStep(r.Interval / count);
            if (r.Interval / step > 500) step = Axis.NiceStep(r.Interval / count);
            double origin = d is ScaleMajorDivisions m && !double.IsNaN(m.Base) ? m.Base : 0;
            double first = origin + Math.Ceiling((r.Minimum - origin) / step - 1e-9) * step;
            for (double v = first; v <= r.Maximum + step * 1e-9; v += step) yield return v;
        }

        // ------------------------------------------------------------- painting

        internal override void PaintGraph(Graphics g)
        {
            var area = PlotAreaBounds;
            var font = Font;
            if (CaptionVisible && Caption.Length > 0)
            {
                var cf = CaptionFont ?? font;
                var cr = new Rectangle(0, 2, Width, cf.Height + 2);
                if (CaptionBackColor.A > 0) using (var b = new SolidBrush(CaptionBackColor)) g.FillRectangle(b, cr);
                TextRenderer.DrawText(g, Caption, cf, cr, CaptionForeColor, TextFormatFlags.HorizontalCenter);
            }
            using (var b = new SolidBrush(PlotAreaColor)) g.FillRectangle(b, area);
            if (PlotAreaImage != null) g.DrawImage(PlotAreaImage, area.Left, PlotAreaImageAlignment == ImageAlignment.BottomLeft ? area.Bottom - PlotAreaImage.Height : area.Top);

            int bottomOffset = 0, topOffset = 0, leftOffset = 0, rightOffset = 0;
            foreach (var a in XAxes.Where(a => a.Visible))
            {
                bool top = a.Position == XAxisPosition.Top;
                PaintAxis(g, a, area, top ? topOffset : bottomOffset, true, top);
                if (top) topOffset += AxisBand; else bottomOffset += AxisBand;
            }
            foreach (var a in YAxes.Where(a => a.Visible))
            {
                bool right = a.Position == YAxisPosition.Right;
                PaintAxis(g, a, area, right ? rightOffset : leftOffset, false, right);
                if (right) rightOffset += AxisBand + 10; else leftOffset += AxisBand + 10;
            }

            // Copies, so that a collection changed by another thread meanwhile does not stop the painting.
            var annotations = Annotations.ToArray();
            var state = g.Save();
            g.SetClip(area);
            foreach (var a in annotations.OfType<XYRangeAnnotation>().Where(a => a.Visible)) PaintRange(g, a, area);
            foreach (var p in AllPlots.ToArray().Where(p => p.Visible)) PaintPlot(g, p, area);
            foreach (var c in Cursors.ToArray().Where(c => c.Visible)) PaintCursor(g, c, area);
            g.Restore(state);
            foreach (var a in annotations.OfType<XYPointAnnotation>().Where(a => a.Visible)) PaintPoint(g, a, area);
            foreach (var a in annotations.OfType<XYRangeAnnotation>().Where(a => a.Visible && a.CaptionVisible)) PaintCaption(g, a, area, RangeRect(a, area));

            if (dragging && dragRect.Width > 0) using (var p = new Pen(SelectionColor) { DashStyle = DashStyle.Dash }) g.DrawRectangle(p, dragRect);
            PlotAreaBorder.Draw(g, area);
            Border.Draw(g, ClientRectangle);
        }

        private void PaintAxis(Graphics g, Axis a, Rectangle area, int offset, bool horizontal, bool far)
        {
            var font = Font;
            var major = a.MajorDivisions;
            using (var pen = new Pen(a.BaseLineColor))
            using (var tick = new Pen(major.TickColor, Math.Max(1f, major.LineWidth)))
            using (var grid = new Pen(major.GridColor) { DashStyle = DashStyle.Dot })
            using (var minorTick = new Pen(a.MinorDivisions.TickColor))
            using (var minorGrid = new Pen(a.MinorDivisions.GridColor) { DashStyle = DashStyle.Dot })
            {
                int sign = far ? -1 : 1;
                int baseLine = horizontal ? (far ? area.Top - offset : area.Bottom + offset) : (far ? area.Right + offset : area.Left - offset);
                if (a.BaseLineVisible)
                {
                    if (horizontal) g.DrawLine(pen, area.Left, baseLine, area.Right, baseLine);
                    else g.DrawLine(pen, baseLine, area.Top, baseLine, area.Bottom);
                }
                if (a.MinorDivisions.TickVisible || a.MinorDivisions.GridVisible)
                    foreach (var v in Ticks(a, a.MinorDivisions, 5 * Math.Max(1, a.AutoMinorDivisionFrequency)))
                        DrawDivision(g, a, area, horizontal, baseLine, sign, v, a.MinorDivisions.TickVisible ? minorTick : null,
                            a.MinorDivisions.GridVisible ? minorGrid : null, a.MinorDivisions.TickLength, null, Color.Empty, font);
                foreach (var v in Ticks(a, major, 5))
                    DrawDivision(g, a, area, horizontal, baseLine, sign, v, major.TickVisible ? tick : null, major.GridVisible ? grid : null,
                        major.TickLength, major.LabelVisible ? major.Label(v) : null, major.LabelForeColor, major.LabelFont ?? font);
                foreach (var d in a.CustomDivisions)
                {
                    if (!a.Range.Contains(d.Value)) continue;
                    using (var t = new Pen(d.TickColor, Math.Max(1f, d.LineWidth)))
                    using (var gr = new Pen(d.GridColor) { DashStyle = d.GridLineStyle?.Dash ?? DashStyle.Solid })
                        DrawDivision(g, a, area, horizontal, baseLine, sign, d.Value, d.TickVisible ? t : null,
                            d.GridVisible && d.GridLineStyle != LineStyle.None ? gr : null, d.TickLength,
                            d.LabelVisible ? (string.IsNullOrEmpty(d.Text) ? major.Label(d.Value) : d.Text) : null, d.LabelForeColor, d.LabelFont ?? font);
                }
            }
            if (a.CaptionVisible && a.Caption.Length > 0)
            {
                var cf = a.CaptionFont ?? font;
                var size = TextRenderer.MeasureText(a.Caption, cf);
                if (horizontal)
                {
                    int y = a is XAxis x && x.Position == XAxisPosition.Top ? area.Top - offset - AxisBand + 2 : area.Bottom + offset + AxisBand - size.Height - 2;
                    TextRenderer.DrawText(g, a.Caption, cf, new Point(area.Left + (area.Width - size.Width) / 2, y), a.CaptionForeColor);
                }
                else
                {
                    var state = g.Save();
                    float x = far ? area.Right + offset + AxisBand + 8 : area.Left - offset - AxisBand - 8;
                    g.TranslateTransform(x, area.Top + (area.Height + size.Width) / 2f);
                    g.RotateTransform(-90);
                    using (var b = new SolidBrush(a.CaptionForeColor)) g.DrawString(a.Caption, cf, b, 0, -size.Height / 2f);
                    g.Restore(state);
                }
            }
        }

        private static void DrawDivision(Graphics g, Axis a, Rectangle area, bool horizontal, int baseLine, int sign, double v,
            Pen tick, Pen grid, float tickLength, string label, Color labelColor, Font font)
        {
            double f = Fraction(a, v);
            if (f < -1e-9 || f > 1 + 1e-9) return;
            if (horizontal)
            {
                int x = area.Left + (int)Math.Round(f * area.Width);
                if (grid != null) g.DrawLine(grid, x, area.Top, x, area.Bottom);
                if (tick != null) g.DrawLine(tick, x, baseLine, x, baseLine + sign * tickLength);
                if (label != null)
                {
                    var s = TextRenderer.MeasureText(label, font);
                    int y = sign > 0 ? baseLine + (int)tickLength + 1 : baseLine - (int)tickLength - 1 - s.Height;
                    TextRenderer.DrawText(g, label, font, new Point(x - s.Width / 2, y), labelColor);
                }
            }
            else
            {
                int y = area.Bottom - (int)Math.Round(f * area.Height);
                if (grid != null) g.DrawLine(grid, area.Left, y, area.Right, y);
                if (tick != null) g.DrawLine(tick, baseLine, y, baseLine - sign * tickLength, y);
                if (label != null)
                {
                    var s = TextRenderer.MeasureText(label, font);
                    int x = sign > 0 ? baseLine - (int)tickLength - 1 - s.Width : baseLine + (int)tickLength + 1;
                    TextRenderer.DrawText(g, label, font, new Point(x, y - s.Height / 2), labelColor);
                }
            }
        }

        private void PaintPlot(Graphics g, XYPlot p, Rectangle area)
        {
            var xa = AxisOf(p); var ya = AxisOf(p, true);
            if (xa == null || ya == null) return;
            p.Snapshot(out var xs, out var ys);
            if (xs.Length == 0) return;
            var sp = p as ScatterPlot;
            var lineStyle = sp?.LineStyle ?? LineStyle.Solid;
            var run = new List<PointF>();
            using (var pen = new Pen(p.LineColor, Math.Max(1f, p.LineWidth)))
            {
                if (lineStyle.Dash.HasValue) pen.DashStyle = lineStyle.Dash.Value;
                void Flush()
                {
                    if (run.Count > 1 && lineStyle != LineStyle.None) g.DrawLines(pen, run.ToArray());
                    run.Clear();
                }
                for (int i = 0; i < xs.Length; i++)
                {
                    double x = xs[i], y = ys[i];
                    if (double.IsNaN(x) || double.IsNaN(y) || double.IsInfinity(x) || double.IsInfinity(y)) { Flush(); continue; }
                    run.Add(ToScreen(xa, ya, area, x, y));
                }
                Flush();
            }
            if (sp != null && sp.PointStyle != PointStyle.None)
            {
                float w = Math.Max(1, sp.PointSize.Width), h = Math.Max(1, sp.PointSize.Height);
                using (var b = new SolidBrush(sp.PointColor))
                using (var pen = new Pen(sp.PointColor))
                    for (int i = 0; i < xs.Length; i++)
                    {
                        var pt = ToScreen(xa, ya, area, xs[i], ys[i]);
                        var r = new RectangleF(pt.X - w / 2, pt.Y - h / 2, w, h);
                        if (sp.PointStyle == PointStyle.SolidCircle) g.FillEllipse(b, r);
                        else if (sp.PointStyle == PointStyle.Cross) { g.DrawLine(pen, r.Left, r.Top, r.Right, r.Bottom); g.DrawLine(pen, r.Left, r.Bottom, r.Right, r.Top); }
                        else g.FillPolygon(b, new[] { new PointF(pt.X, r.Top), new PointF(r.Right, pt.Y), new PointF(pt.X, r.Bottom), new PointF(r.Left, pt.Y) });
                    }
            }
        }

        private void PaintCursor(Graphics g, XYCursor c, Rectangle area)
        {
            var xa = c.Plot != null ? AxisOf(c.Plot) : XAxes.FirstOrDefault();
            var ya = c.Plot != null ? AxisOf(c.Plot, true) : YAxes.FirstOrDefault();
            if (xa == null || ya == null) return;
            var pt = ToScreen(xa, ya, area, c.XPosition, c.YPosition);
            using (var pen = new Pen(c.Color, Math.Max(1f, c.LineWidth)))
            {
                if (c.LineStyle?.Dash != null) pen.DashStyle = c.LineStyle.Dash.Value;
                if (c.LineStyle != LineStyle.None)
                {
                    if (c.VerticalCrosshairMode != CursorCrosshairMode.NoCrosshair) g.DrawLine(pen, pt.X, area.Top, pt.X, area.Bottom);
                    if (c.HorizontalCrosshairMode != CursorCrosshairMode.NoCrosshair) g.DrawLine(pen, area.Left, pt.Y, area.Right, pt.Y);
                }
                if (c.PointStyle != null && c.PointStyle != PointStyle.None)
                    g.DrawRectangle(pen, pt.X - c.PointSize.Width / 2f, pt.Y - c.PointSize.Height / 2f, c.PointSize.Width, c.PointSize.Height);
            }
            if (c.LabelVisible && c.LabelDisplay != XYCursorLabelDisplay.HideBoth)
            {
                string text = (c.LabelXFormat?.FormatDouble(c.XPosition) ?? c.XPosition.ToString("G5")) + ", " + c.YPosition.ToString("G5");
                TextRenderer.DrawText(g, text, c.LabelFont ?? Font, new Point((int)pt.X + 4, (int)pt.Y - (c.LabelFont ?? Font).Height - 2), c.Color);
            }
        }

        private RectangleF RangeRect(XYRangeAnnotation a, Rectangle area)
        {
            var xa = AxisOf(a, false); var ya = AxisOf(a, true);
            if (xa == null || ya == null) return RectangleF.Empty;
            var p1 = ToScreen(xa, ya, area, a.XRange.Minimum, a.YRange.Minimum);
            var p2 = ToScreen(xa, ya, area, a.XRange.Maximum, a.YRange.Maximum);
            return RectangleF.FromLTRB(Math.Min(p1.X, p2.X), Math.Min(p1.Y, p2.Y), Math.Max(p1.X, p2.X), Math.Max(p1.Y, p2.Y));
        }

        private void PaintRange(Graphics g, XYRangeAnnotation a, Rectangle area)
        {
            var r = RangeRect(a, area);
            if (r.IsEmpty) return;
            using (var b = a.RangeFillStyle?.CreateBrush(a.RangeFillColor, r)) if (b != null) g.FillRectangle(b, r);
            if (a.RangeLineStyle != null && a.RangeLineStyle != LineStyle.None)
                using (var p = new Pen(a.RangeLineColor)) { if (a.RangeLineStyle.Dash.HasValue) p.DashStyle = a.RangeLineStyle.Dash.Value; g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height); }
        }

        private PointF? PointOf(XYPointAnnotation a, Rectangle area)
        {
            var xa = AxisOf(a, false); var ya = AxisOf(a, true);
            if (xa == null || ya == null) return null;
            if (a.AutoHide && (!xa.Range.Contains(a.XPosition) || !ya.Range.Contains(a.YPosition))) return null;
            return ToScreen(xa, ya, area, a.XPosition, a.YPosition);
        }

        private static RectangleF ShapeRect(XYPointAnnotation a, PointF pt) =>
            new RectangleF(pt.X - a.ShapeSize.Width / 2, pt.Y - a.ShapeSize.Height / 2, a.ShapeSize.Width, a.ShapeSize.Height);

        private void PaintPoint(Graphics g, XYPointAnnotation a, Rectangle area)
        {
            var p = PointOf(a, area);
            if (p == null) return;
            var r = ShapeRect(a, p.Value);
            if (a.ShapeVisible && a.ShapeStyle != ShapeStyle.None)
            {
                using (var b = a.ShapeFillStyle?.CreateBrush(a.ShapeFillColor, r))
                    if (b != null) { if (a.ShapeStyle == ShapeStyle.Oval) g.FillEllipse(b, r); else g.FillRectangle(b, r); }
                if (a.ShapeLineStyle != LineStyle.None)
                    using (var pen = new Pen(a.ShapeLineColor)) { if (a.ShapeStyle == ShapeStyle.Oval) g.DrawEllipse(pen, r); else g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height); }
            }
            if (a.CaptionVisible) PaintCaption(g, a, area, r);
        }

        private RectangleF CaptionRect(Graphics g, Annotation a, RectangleF anchor)
        {
            var size = g.MeasureString(a.Caption, a.CaptionFont ?? Font);
            var al = a.CaptionAlignment;
            float x = anchor.Left, y = anchor.Top;
            switch (al?.Alignment ?? BoundsAlignment.None)
            {
                case BoundsAlignment.TopCenter: x = anchor.Left + (anchor.Width - size.Width) / 2; y = anchor.Top - size.Height; break;
                case BoundsAlignment.TopRight: x = anchor.Right - size.Width; y = anchor.Top - size.Height; break;
                case BoundsAlignment.TopLeft: y = anchor.Top - size.Height; break;
                case BoundsAlignment.MiddleCenter: x = anchor.Left + (anchor.Width - size.Width) / 2; y = anchor.Top + (anchor.Height - size.Height) / 2; break;
                case BoundsAlignment.MiddleRight: x = anchor.Right; y = anchor.Top + (anchor.Height - size.Height) / 2; break;
                case BoundsAlignment.BottomCenter: x = anchor.Left + (anchor.Width - size.Width) / 2; y = anchor.Bottom; break;
                default: x = anchor.Left + anchor.Width / 2; y = anchor.Top + anchor.Height / 2; break;
            }
            return new RectangleF(x + (al?.XOffset ?? 0), y + (al?.YOffset ?? 0), size.Width, size.Height);
        }

        private void PaintCaption(Graphics g, Annotation a, Rectangle area, RectangleF anchor)
        {
            if (anchor.IsEmpty && anchor.Location.IsEmpty || a.Caption.Length == 0) return;
            var r = CaptionRect(g, a, anchor);
            if (a.ArrowVisible && !(a is XYRangeAnnotation))
                using (var pen = new Pen(a.ArrowColor))
                    g.DrawLine(pen, r.Left + r.Width / 2, r.Top + r.Height / 2, anchor.Left + anchor.Width / 2, anchor.Top + anchor.Height / 2);
            if (a.CaptionBackColor.A > 0) using (var b = new SolidBrush(a.CaptionBackColor)) g.FillRectangle(b, r);
            using (var b = new SolidBrush(a.CaptionForeColor)) g.DrawString(a.Caption, a.CaptionFont ?? Font, b, r.Location);
        }

        private IEnumerable<RectangleF> AnnotationHitBoxes(Graphics g, XYAnnotation a, Rectangle area)
        {
            RectangleF anchor;
            if (a is XYPointAnnotation pa)
            {
                var p = PointOf(pa, area);
                if (p == null) yield break;
                anchor = ShapeRect(pa, p.Value);
                anchor.Inflate(3, 3);
                yield return anchor;
            }
            else if (a is XYRangeAnnotation ra) { anchor = RangeRect(ra, area); yield return anchor; }
            else yield break;
            if (a.CaptionVisible && a.Caption.Length > 0) yield return CaptionRect(g, a, anchor);
        }

        // ------------------------------------------------------------- mouse

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            var area = PlotAreaBounds;
            if (!area.Contains(e.Location)) return;
            PlotAreaMouseDown?.Invoke(this, e);
            if (e.Button != MouseButtons.Left || InteractionMode == GraphInteractionModes.None) return;
            var xa = XAxes.FirstOrDefault(); var ya = YAxes.FirstOrDefault();
            if (xa == null || ya == null) return;
            dragStart = e.Location;
            moved = false;
            switch (InteractionModeDefault)
            {
                case GraphDefaultInteractionMode.ZoomXY:
                case GraphDefaultInteractionMode.ZoomX:
                case GraphDefaultInteractionMode.ZoomY:
                case GraphDefaultInteractionMode.ZoomRectangle:
                case GraphDefaultInteractionMode.PanX:
                    dragging = true;
                    break;
                case GraphDefaultInteractionMode.ZoomIn:
                case GraphDefaultInteractionMode.ZoomAroundPoint:
                    foreach (var a in new Axis[] { xa, ya })
                    {
                        bool isX = a == xa;
                        double f = isX ? (e.X - area.Left) / (double)area.Width : (area.Bottom - e.Y) / (double)area.Height;
                        double c = FromFraction(a, f), half = a.Range.Interval / 4;
                        SetFixed(a, new Range(c - half, c + half));
                    }
                    Zoom?.Invoke(this, new ActionEventArgs());
                    break;
                case GraphDefaultInteractionMode.Cursor:
                case GraphDefaultInteractionMode.DragCursor:
                case GraphDefaultInteractionMode.DragRectangleCursor:
                case GraphDefaultInteractionMode.PointSelection:
                    dragCursor = NearestCursor(e.X, area);
                    MoveCursor(e.Location, area);
                    break;
            }
        }

        /// <summary>The visible cursor whose vertical line is nearest to a client x.</summary>
        private XYCursor NearestCursor(int x, Rectangle area)
        {
            XYCursor best = null;
            double bestDistance = double.MaxValue;
            foreach (var c in Cursors.Where(c => c.Visible))
            {
                var xa = c.Plot != null ? AxisOf(c.Plot) : XAxes.FirstOrDefault();
                var ya = c.Plot != null ? AxisOf(c.Plot, true) : YAxes.FirstOrDefault();
                if (xa == null || ya == null) continue;
                double d = Math.Abs(ToScreen(xa, ya, area, c.XPosition, c.YPosition).X - x);
                if (d < bestDistance) { bestDistance = d; best = c; }
            }
            return best;
        }

        private void MoveCursor(Point p, Rectangle area)
        {
            if (dragCursor == null) return;
            var xa = dragCursor.Plot != null ? AxisOf(dragCursor.Plot) : XAxes.FirstOrDefault();
            var ya = dragCursor.Plot != null ? AxisOf(dragCursor.Plot, true) : YAxes.FirstOrDefault();
            if (xa == null || ya == null) return;
            ToData(p, area, xa, ya, out double x, out double y);
            dragCursor.MoveTo(x, y);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (dragCursor != null && e.Button == MouseButtons.Left) { MoveCursor(e.Location, PlotAreaBounds); return; }
            if (!dragging) return;
            var area = PlotAreaBounds;
            if (InteractionModeDefault == GraphDefaultInteractionMode.PanX)
            {
                var xa = XAxes[0];
                double dx = (e.X - dragStart.X) / (double)area.Width * xa.Range.Interval * (xa.Inverted ? -1 : 1);
                if (dx != 0)
                {
                    SetFixed(xa, new Range(xa.Range.Minimum - dx, xa.Range.Maximum - dx));
                    dragStart = e.Location;
                    moved = true;
                }
                return;
            }
            var r = Rectangle.FromLTRB(Math.Min(dragStart.X, e.X), Math.Min(dragStart.Y, e.Y), Math.Max(dragStart.X, e.X), Math.Max(dragStart.Y, e.Y));
            if (InteractionModeDefault == GraphDefaultInteractionMode.ZoomX) r = new Rectangle(r.X, area.Top, r.Width, area.Height);
            if (InteractionModeDefault == GraphDefaultInteractionMode.ZoomY) r = new Rectangle(area.Left, r.Y, area.Width, r.Height);
            dragRect = Rectangle.Intersect(r, area);
            Invalidate();
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            if (dragCursor != null) dragCursor = null;
            else if (dragging)
            {
                dragging = false;
                var area = PlotAreaBounds;
                if (InteractionModeDefault == GraphDefaultInteractionMode.PanX)
                {
                    if (moved) Pan?.Invoke(this, new ActionEventArgs());
                }
                else if (dragRect.Width > 3 && dragRect.Height > 3)
                {
                    var xa = XAxes[0]; var ya = YAxes[0];
                    ToData(new Point(dragRect.Left, dragRect.Bottom), area, xa, ya, out double x1, out double y1);
                    ToData(new Point(dragRect.Right, dragRect.Top), area, xa, ya, out double x2, out double y2);
                    if (InteractionModeDefault != GraphDefaultInteractionMode.ZoomY) SetFixed(xa, new Range(x1, x2));
                    if (InteractionModeDefault != GraphDefaultInteractionMode.ZoomX) SetFixed(ya, new Range(y1, y2));
                    Zoom?.Invoke(this, new ActionEventArgs());
                }
                dragRect = Rectangle.Empty;
                Invalidate();
            }
            base.OnMouseUp(e);
        }
    }

    /// <summary>A graph of scatter plots.</summary>
    public class ScatterGraph : XYGraph
    {
        public ScatterGraph()
        {
            Plots = new ScatterPlotCollection(this, Attached, Detached);
        }

        public ScatterPlotCollection Plots { get; }
        public event EventHandler<XYPlotDataChangedEventArgs> PlotDataChanged;

        internal override IEnumerable<XYPlot> AllPlots => Plots;

        private void Attached(ScatterPlot p)
        {
            if (p.XAxis == null && XAxes.Count > 0) p.XAxis = XAxes[0];
            if (p.YAxis == null && YAxes.Count > 0) p.YAxis = YAxes[0];
            p.DataChanged += OnDataChanged;
            OnPlotData(p);
        }

        private void Detached(ScatterPlot p)
        {
            p.DataChanged -= OnDataChanged;
            OnPlotData(p);
        }

        private void OnDataChanged(object sender, EventArgs e)
        {
            var p = (XYPlot)sender;
            OnPlotData(p);
            PlotDataChanged?.Invoke(this, new XYPlotDataChangedEventArgs(p));
        }
    }
}
