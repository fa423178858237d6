// Stand-in for National Instruments Measurement Studio (NationalInstruments.UI): the parts of a graph that the
// program builds and reads: plots that keep their data, axes with ranges and divisions, cursors, annotations
// and the collections that hold them. Written from the program's calls.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace NationalInstruments.UI
{
    /// <summary>Something that lives in a graph: repaints it when changed and leaves its collection when disposed.</summary>
    public abstract class ControlEntity : ISupportInitialize, IDisposable
    {
        private bool visible = true;
        internal Control Owner;
        internal Func<ControlEntity, bool> RemoveFromContainer;

        public object Tag { get; set; }
        public bool Visible { get => visible; set => Set(ref visible, value); }

        protected void Set<T>(ref T field, T value) { field = value; Changed(); }
        internal virtual void Changed() => Owner?.Invalidate();

        public void BeginInit() { }
        public void EndInit() => Changed();

        /// <summary>Removes the entity from the collection that holds it.</summary>
        public void Dispose()
        {
            RemoveFromContainer?.Invoke(this);
            RemoveFromContainer = null;
            Owner = null;
        }

        internal ControlEntity CloneEntity()
        {
            var c = (ControlEntity)MemberwiseClone();
            c.Owner = null;
            c.RemoveFromContainer = null;
            return c;
        }
    }

    // ------------------------------------------------------------------ plots

    public abstract class Plot : ControlEntity
    {
        private Color lineColor = Color.Red;
        private float lineWidth = 1f;
        public Color LineColor { get => lineColor; set => Set(ref lineColor, value); }
        public float LineWidth { get => lineWidth; set => Set(ref lineWidth, value); }
        public abstract void ClearData();
    }

    /// <summary>A plot of (x, y) pairs. It keeps at most HistoryCapacity pairs, dropping the oldest.
    /// The data may be changed from any thread; the graph paints a copy.</summary>
    public abstract class XYPlot : Plot
    {
        private List<double> xs = new List<double>();
        private List<double> ys = new List<double>();
        private object sync = new object();
        private int capacity = 1000;
        private XAxis xAxis;
        private YAxis yAxis;
        internal event EventHandler DataChanged;

        public XAxis XAxis { get => xAxis; set => Set(ref xAxis, value); }
        public YAxis YAxis { get => yAxis; set => Set(ref yAxis, value); }

        public int HistoryCapacity
        {
            get => capacity;
            set
            {
                if (value < 0) throw new ArgumentOutOfRangeException(nameof(value));
                bool trimmed;
                lock (sync) { capacity = value; trimmed = Trim(); }
                if (trimmed) OnDataChanged();
            }
        }

        public int HistoryCount { get { lock (sync) return xs.Count; } }

        public double[] GetXData() { lock (sync) return xs.ToArray(); }
        public double[] GetYData() { lock (sync) return ys.ToArray(); }

        internal void Snapshot(out double[] x, out double[] y)
        {
            lock (sync) { x = xs.ToArray(); y = ys.ToArray(); }
        }

        public override void ClearData()
        {
            lock (sync) { xs.Clear(); ys.Clear(); }
            OnDataChanged();
        }

        /// <summary>Replaces the data with the given pairs.</summary>
        public void PlotXY(double[] xData, double[] yData) => Append(xData, yData, true);

        public void PlotXY(double xValue, double yValue) => Append(new[] { xValue }, new[] { yValue }, true);

        public void PlotXYAppend(double xValue, double yValue)
        {
            lock (sync)
            {
                xs.Add(xValue);
                ys.Add(yValue);
                Trim();
            }
            OnDataChanged();
        }

        public void PlotXYAppend(double[] xData, double[] yData) => Append(xData, yData, false);

        private void Append(double[] xData, double[] yData, bool replace)
        {
            if (xData == null) throw new ArgumentNullException(nameof(xData));
            if (yData == null) throw new ArgumentNullException(nameof(yData));
            int n = Math.Min(xData.Length, yData.Length);
            lock (sync)
            {
                if (replace) { xs.Clear(); ys.Clear(); }
                xs.AddRange(xData.Take(n));
                ys.AddRange(yData.Take(n));
                Trim();
            }
            OnDataChanged();
        }

        private bool Trim()
        {
            int extra = xs.Count - capacity;
            if (extra <= 0) return false;
            xs.RemoveRange(0, extra);
            ys.RemoveRange(0, extra);
            return true;
        }

        private void OnDataChanged()
        {
            Changed();
            DataChanged?.Invoke(this, EventArgs.Empty);
        }

        protected XYPlot CopyWithData()
        {
            var c = (XYPlot)CloneEntity();
            c.DataChanged = null;
            c.sync = new object();
            Snapshot(out var x, out var y);
            c.xs = new List<double>(x);
            c.ys = new List<double>(y);
            return c;
        }
    }

    public class ScatterPlot : XYPlot
    {
        private LineStyle lineStyle = LineStyle.Solid;
        private PointStyle pointStyle = PointStyle.None;
        private Size pointSize = new Size(5, 5);
        private Color pointColor = Color.Red;

        public ScatterPlot() { }

        /// <summary>
        /// The auto-properties of this class, such as AntiAliased, FillToBaseStyle, LineToBaseColor
        /// or SmoothUpdates, only keep their value: setting them does not repaint the graph in this
        /// stub, while the library redraws the plot when they change.
        /// </summary>
        public ColorPrecedence LineColorPrecedence { get; set; }
        public bool AntiAliased { get; set; }
        public LineStyle LineStyle { get => lineStyle; set => Set(ref lineStyle, value ?? LineStyle.None); }
        public PointStyle PointStyle { get => pointStyle; set => Set(ref pointStyle, value ?? PointStyle.None); }
        public Size PointSize { get => pointSize; set => Set(ref pointSize, value); }
        public Color PointColor { get => pointColor; set => Set(ref pointColor, value); }
        public Color FillToBaseColor { get; set; }
        public FillStyle FillToBaseStyle { get; set; } = FillStyle.None;
        public Color LineToBaseColor { get; set; }
        public bool Snappable { get; set; } = true;
        public bool ToolTipsEnabled { get; set; }
        public bool SmoothUpdates { get; set; }

        /// <summary>A copy of the plot with its settings and its data, in no graph.</summary>
        public object Clone() => CopyWithData();
    }

    // ------------------------------------------------------------------ scales

    public class ScaleDivisions
    {
        internal ControlEntity Parent;
        private Color tickColor = Color.Black;
        private Color gridColor = Color.Gray;
        private bool gridVisible;
        private bool tickVisible = true;

        internal ScaleDivisions() { }

        public Color TickColor { get => tickColor; set { tickColor = value; Parent?.Changed(); } }
        /// <summary>
        /// TickLength and LineWidth only store the value and, unlike TickColor or GridVisible, do
        /// not repaint the graph; in the library a change to either is redrawn.
        /// </summary>
        public float TickLength { get; set; } = 5f;
        public float LineWidth { get; set; } = 1f;
        public bool TickVisible { get => tickVisible; set { tickVisible = value; Parent?.Changed(); } }
        public Color GridColor { get => gridColor; set { gridColor = value; Parent?.Changed(); } }
        public bool GridVisible { get => gridVisible; set { gridVisible = value; Parent?.Changed(); } }
        /// <summary>Spacing of the divisions in scale units; 0 or less lets the scale choose.</summary>
        public double Interval { get; set; }
    }

    public class ScaleLabeledDivisions : ScaleDivisions
    {
        private Color labelForeColor = Color.Black;
        private bool labelVisible = true;
        private FormatString labelFormat;

        internal ScaleLabeledDivisions() { }

        public Color LabelForeColor { get => labelForeColor; set { labelForeColor = value; Parent?.Changed(); } }
        public Color LabelBackColor { get; set; } = Color.Transparent;
        /// <summary>
        /// LabelBackColor and LabelFont only store their value here and do not repaint the graph,
        /// unlike the library's labels.
        /// </summary>
        public FormatString LabelFormat { get => labelFormat; set { labelFormat = value; Parent?.Changed(); } }
        public Font LabelFont { get; set; }
        public bool LabelVisible { get => labelVisible; set { labelVisible = value; Parent?.Changed(); } }

        internal string Label(double v) => labelFormat != null ? labelFormat.FormatDouble(v) : v.ToString("G5");
    }

    public class ScaleMajorDivisions : ScaleLabeledDivisions
    {
        internal ScaleMajorDivisions() { }
        /// <summary>A value the divisions pass through (with Interval).</summary>
        public double Base { get; set; } = double.NaN;
    }

    public class ScaleMinorDivisions : ScaleDivisions
    {
        internal ScaleMinorDivisions() { TickVisible = false; TickLength = 3f; }
    }

    public abstract class Scale : ControlEntity
    {
        private Range range = new Range(0, 10);
        public virtual Range Range { get => range; set { Set(ref range, value ?? throw new ArgumentNullException(nameof(value))); } }
        internal Range StoredRange => range;
        internal void SetRangeQuiet(Range r) => range = r;
    }

    public abstract class Axis : Scale
    {
        private AxisMode mode = AxisMode.AutoScaleLoose;
        private string caption = "";
        private bool inverted;
        private ScaleType scaleType = ScaleType.Linear;

        protected Axis()
        {
            MajorDivisions = new ScaleMajorDivisions { Parent = this, GridVisible = false };
            MinorDivisions = new ScaleMinorDivisions { Parent = this };
            CustomDivisions = new AxisCustomDivisionCollection(this);
        }

        /// <summary>Set by the graph holding the axis: the range its plots' data span (null: no data).</summary>
        internal Func<Axis, bool, Range> DataSpan;

        public ScaleMajorDivisions MajorDivisions { get; }
        public ScaleMinorDivisions MinorDivisions { get; }
        public AxisCustomDivisionCollection CustomDivisions { get; }
        public string Caption { get => caption; set => Set(ref caption, value ?? ""); }
        /// <summary>
        /// The caption colours and font, and the properties down to AutoSpacing, only store their
        /// value: setting one does not repaint the graph here, unlike the library's axis.
        /// </summary>
        public Color CaptionForeColor { get; set; } = Color.Black;
        public Color CaptionBackColor { get; set; } = Color.Transparent;
        public Font CaptionFont { get; set; }
        public bool CaptionVisible { get; set; } = true;
        public AxisMode Mode { get => mode; set { DataDirty = true; Set(ref mode, value); } }
        public int AutoMinorDivisionFrequency { get; set; } = 4;
        public bool EndLabelsAlwaysVisible { get; set; } = true;
        public NumericFormatMode EditRangeNumericFormatMode { get; set; }
        public bool Inverted { get => inverted; set => Set(ref inverted, value); }
        public ScaleType ScaleType { get => scaleType; set => Set(ref scaleType, value ?? ScaleType.Linear); }
        public Color BaseLineColor { get; set; } = Color.Black;
        public bool BaseLineVisible { get; set; } = true;
        public Color OriginLineColor { get; set; } = Color.Transparent;
        public ScaleInteractionMode InteractionMode { get; set; }
        public bool AutoSpacing { get; set; } = true;

        internal bool AutoScales => mode != AxisMode.Fixed;

        /// <summary>Set when the data of the graph changed since the range was last set or fitted.</summary>
        internal bool DataDirty;

        /// <summary>In an auto-scaling mode the range is fitted to the data of the plots on this axis each time
        /// that data changes; a range set in between holds until the next change.</summary>
        public override Range Range
        {
            get
            {
                if (AutoScales && DataDirty && DataSpan != null)
                {
                    DataDirty = false;
                    bool exact = mode == AxisMode.AutoScaleExact || mode == AxisMode.AutoScaleVisibleExact;
                    var span = DataSpan(this, mode == AxisMode.AutoScaleVisibleExact);
                    if (span != null) SetRangeQuiet(exact ? span : Loosen(span));
                }
                return StoredRange;
            }
            set { DataDirty = false; base.Range = value; }
        }

        private static Range Loosen(Range r)
        {
            double step = NiceStep(r.Interval / 5);
            return new Range(Math.Floor(r.Minimum / step) * step, Math.Ceiling(r.Maximum / step) * step);
        }

        internal static double NiceStep(double rough)
        {
            if (!(rough > 0) || double.IsInfinity(rough)) return 1;
            double mag = Math.Pow(10, Math.Floor(Math.Log10(rough)));
            double f = rough / mag;
            return (f <= 1 ? 1 : f <= 2 ? 2 : f <= 5 ? 5 : 10) * mag;
        }
    }

    public class XAxis : Axis
    {
        private XAxisPosition position;
        public XAxis() { }
        public XAxisPosition Position { get => position; set => Set(ref position, value); }
        public XAxisPosition CaptionPosition { get; set; }
    }

    public class YAxis : Axis
    {
        private YAxisPosition position;
        public YAxis() { }
        public YAxisPosition Position { get => position; set => Set(ref position, value); }
    }

    public class AxisCustomDivision
    {
        public AxisCustomDivision() { }
        /// <summary>
        /// A custom division's properties only store their value and do not repaint the graph when
        /// changed, unlike the library; only adding or removing a division repaints it.
        /// </summary>
        public double Value { get; set; }
        public string Text { get; set; } = "";
        public Color TickColor { get; set; } = Color.Black;
        public float TickLength { get; set; } = 5f;
        public bool TickVisible { get; set; } = true;
        public Color GridColor { get; set; } = Color.Gray;
        public bool GridVisible { get; set; }
        public LineStyle GridLineStyle { get; set; } = LineStyle.Solid;
        public float LineWidth { get; set; } = 1f;
        public Font LabelFont { get; set; }
        public Color LabelForeColor { get; set; } = Color.Black;
        public bool LabelVisible { get; set; } = true;
        public CustomDivisionDisplayStyle DisplayStyle { get; set; }
    }

    public class AxisCustomDivisionCollection : Collection<AxisCustomDivision>
    {
        private readonly ControlEntity parent;
        internal AxisCustomDivisionCollection(ControlEntity parent) { this.parent = parent; }
        public void AddRange(AxisCustomDivision[] items) { foreach (var d in items) Add(d); }
        protected override void InsertItem(int index, AxisCustomDivision item) { base.InsertItem(index, item); parent.Changed(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); parent.Changed(); }
        protected override void ClearItems() { base.ClearItems(); parent.Changed(); }
    }

    public class ScaleRangeFill
    {
        public ScaleRangeFill() { }
        public Range Range { get; set; } = new Range(0, 0);
        public ScaleRangeFillStyle Style { get; set; } = ScaleRangeFillStyle.CreateSolidStyle(Color.Gray);
        public float Width { get; set; } = 4f;
        public float Distance { get; set; }
    }

    public class ScaleRangeFillCollection : Collection<ScaleRangeFill>
    {
        internal ScaleRangeFillCollection() { }
        public void AddRange(ScaleRangeFill[] items) { foreach (var f in items) Add(f); }
    }

    // ------------------------------------------------------------------ cursors

    public class XYCursor : ControlEntity
    {
        private XYPlot plot;
        private double x, y;
        private Color color = Color.Red;

        public XYCursor() { }

        public event EventHandler<AfterMoveXYCursorEventArgs> AfterMove;

        public XYPlot Plot { get => plot; set => Set(ref plot, value); }
        public double XPosition { get => x; set => Set(ref x, value); }
        public double YPosition { get => y; set => Set(ref y, value); }
        public Color Color { get => color; set => Set(ref color, value); }
        /// <summary>
        /// From SnapMode down, the cursor's properties only store their value and do not repaint
        /// the graph when set, unlike the library, where the cursor is redrawn with its new look.
        /// </summary>
        public CursorSnapMode SnapMode { get; set; } = CursorSnapMode.NearestPoint;
        public PointStyle PointStyle { get; set; } = PointStyle.None;
        public Size PointSize { get; set; } = new Size(5, 5);
        public CursorCrosshairMode HorizontalCrosshairMode { get; set; }
        public CursorCrosshairMode VerticalCrosshairMode { get; set; }
        public float HorizontalCrosshairLength { get; set; }
        public LineStyle LineStyle { get; set; } = LineStyle.Solid;
        public float LineWidth { get; set; } = 1f;
        public XYCursorLabelDisplay LabelDisplay { get; set; }
        public Font LabelFont { get; set; }
        public bool LabelVisible { get; set; }
        public FormatString LabelXFormat { get; set; }

        public object Clone()
        {
            var c = (XYCursor)CloneEntity();
            c.AfterMove = null;
            return c;
        }

        /// <summary>A move made on the graph: the cursor snaps to its plot as its SnapMode asks, then reports the move.</summary>
        internal void MoveTo(double xValue, double yValue)
        {
            if (SnapMode != CursorSnapMode.Floating && SnapMode != CursorSnapMode.FreeMove && plot != null)
            {
                plot.Snapshot(out var xs, out var ys);
                if (xs.Length > 0)
                {
                    int best = 0;
                    for (int i = 1; i < xs.Length; i++)
                        if (Math.Abs(xs[i] - xValue) < Math.Abs(xs[best] - xValue)) best = i;
                    xValue = xs[best];
                    yValue = ys[best];
                }
            }
            x = xValue;
            y = yValue;
            Changed();
            AfterMove?.Invoke(this, new AfterMoveXYCursorEventArgs(x, y));
        }
    }

    // ------------------------------------------------------------------ annotations

    public abstract class Annotation : ControlEntity
    {
        private string caption = "";
        private AnnotationCaptionAlignment captionAlignment = new AnnotationCaptionAlignment(BoundsAlignment.None, 0, 0);
        private Color captionForeColor = Color.Black;
        private bool captionVisible = true;
        private bool arrowVisible = true;

        public string Caption { get => caption; set => Set(ref caption, value ?? ""); }
        public AnnotationCaptionAlignment CaptionAlignment { get => captionAlignment; set => Set(ref captionAlignment, value); }
        /// <summary>
        /// CaptionFont, CaptionBackColor, ToolTip and the arrow properties other than ArrowVisible
        /// only store their value and do not repaint the graph when set, unlike the library.
        /// </summary>
        public Font CaptionFont { get; set; }
        public Color CaptionForeColor { get => captionForeColor; set => Set(ref captionForeColor, value); }
        public Color CaptionBackColor { get; set; } = Color.Transparent;
        public bool CaptionVisible { get => captionVisible; set => Set(ref captionVisible, value); }
        public AnnotationZOrder CaptionZOrder { get; set; }
        public string ToolTip { get; set; } = "";
        public bool ArrowVisible { get => arrowVisible; set => Set(ref arrowVisible, value); }
        public Color ArrowColor { get; set; } = Color.Black;
        public ArrowStyle ArrowHeadStyle { get; set; } = ArrowStyle.SolidStealth;
        public Size ArrowHeadSize { get; set; } = new Size(10, 7);
        public BoundsAlignment ArrowHeadAlignment { get; set; }
        public BoundsAlignment ArrowTailAlignment { get; set; }
        public Size ArrowTailSize { get; set; }
        public LineStyle ArrowLineStyle { get; set; } = LineStyle.Solid;
        public AnnotationZOrder ArrowZOrder { get; set; }
    }

    public abstract class XYAnnotation : Annotation
    {
        private XAxis xAxis;
        private YAxis yAxis;
        public XAxis XAxis { get => xAxis; set => Set(ref xAxis, value); }
        public YAxis YAxis { get => yAxis; set => Set(ref yAxis, value); }
    }

    public class XYPointAnnotation : XYAnnotation
    {
        private double x, y;
        private ShapeStyle shapeStyle = ShapeStyle.Rectangle;

        public XYPointAnnotation() { }

        public double XPosition { get => x; set => Set(ref x, value); }
        public double YPosition { get => y; set => Set(ref y, value); }
        public void SetPosition(double xPosition, double yPosition) { x = xPosition; y = yPosition; Changed(); }
        /// <summary>
        /// AutoHide and the shape properties below only store their value and do not repaint the
        /// graph when set, unlike the library.
        /// </summary>
        public bool AutoHide { get; set; } = true;
        public ShapeStyle ShapeStyle { get => shapeStyle; set => Set(ref shapeStyle, value ?? ShapeStyle.None); }
        public SizeF ShapeSize { get; set; } = new SizeF(5, 5);
        public bool ShapeVisible { get; set; } = true;
        public Color ShapeFillColor { get; set; } = Color.Transparent;
        public FillStyle ShapeFillStyle { get; set; } = FillStyle.None;
        public Color ShapeLineColor { get; set; } = Color.Black;
        public LineStyle ShapeLineStyle { get; set; } = LineStyle.Solid;
        public AnnotationZOrder ShapeZOrder { get; set; }
        public AnnotationToolTipMode ToolTipMode { get; set; }

        public object Clone() => CloneEntity();
    }

    public class XYRangeAnnotation : XYAnnotation
    {
        private Range xRange = new Range(0, 0), yRange = new Range(0, 0);

        public XYRangeAnnotation() { }

        public Range XRange { get => xRange; set => Set(ref xRange, value ?? throw new ArgumentNullException(nameof(value))); }
        public Range YRange { get => yRange; set => Set(ref yRange, value ?? throw new ArgumentNullException(nameof(value))); }
        /// <summary>
        /// The fill and line properties of the range only store their value and do not repaint the
        /// graph when set, unlike the library.
        /// </summary>
        public Color RangeFillColor { get; set; } = Color.Transparent;
        public FillStyle RangeFillStyle { get; set; } = FillStyle.None;
        public Color RangeLineColor { get; set; } = Color.Black;
        public LineStyle RangeLineStyle { get; set; } = LineStyle.Solid;
    }

    // ------------------------------------------------------------------ collections

    /// <summary>The entities of one graph: adding one attaches it to the graph, removing detaches it.</summary>
    public abstract class EntityCollection<T> : Collection<T> where T : ControlEntity
    {
        private readonly Control owner;
        private readonly Action<T> attached;
        private readonly Action<T> detached;

        internal EntityCollection(Control owner, Action<T> attached = null, Action<T> detached = null)
        {
            this.owner = owner;
            this.attached = attached;
            this.detached = detached;
        }

        public void AddRange(T[] items)
        {
            if (items == null) throw new ArgumentNullException(nameof(items));
            foreach (var i in items) Add(i);
        }

        protected override void InsertItem(int index, T item)
        {
            if (item == null) throw new ArgumentNullException(nameof(item));
            item.RemoveFromContainer?.Invoke(item);
            base.InsertItem(index, item);
            Attach(item);
            owner.Invalidate();
        }

        protected override void SetItem(int index, T item)
        {
            if (item == null) throw new ArgumentNullException(nameof(item));
            Detach(this[index]);
            base.SetItem(index, item);
            Attach(item);
            owner.Invalidate();
        }

        protected override void RemoveItem(int index)
        {
            Detach(this[index]);
            base.RemoveItem(index);
            owner.Invalidate();
        }

        protected override void ClearItems()
        {
            foreach (var i in this) Detach(i);
            base.ClearItems();
            owner.Invalidate();
        }

        private void Attach(T item)
        {
            item.Owner = owner;
            item.RemoveFromContainer = e => Remove((T)e);
            attached?.Invoke(item);
        }

        private void Detach(T item)
        {
            item.Owner = null;
            item.RemoveFromContainer = null;
            detached?.Invoke(item);
        }
    }

    public sealed class ScatterPlotCollection : EntityCollection<ScatterPlot>
    {
        internal ScatterPlotCollection(Control owner, Action<ScatterPlot> attached, Action<ScatterPlot> detached) : base(owner, attached, detached) { }
    }

    public sealed class XAxisCollection : EntityCollection<XAxis>
    {
        internal XAxisCollection(Control owner, Action<XAxis> attached) : base(owner, attached) { }
    }

    public sealed class YAxisCollection : EntityCollection<YAxis>
    {
        internal YAxisCollection(Control owner, Action<YAxis> attached) : base(owner, attached) { }
    }

    public sealed class XYCursorCollection : EntityCollection<XYCursor>
    {
        internal XYCursorCollection(Control owner) : base(owner) { }
    }

    public sealed class XYAnnotationCollection : EntityCollection<XYAnnotation>
    {
        internal XYAnnotationCollection(Control owner) : base(owner) { }
    }
}
