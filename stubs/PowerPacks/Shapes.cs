// Stand-in for Microsoft.VisualBasic.PowerPacks: a ShapeContainer control that holds and paints shapes, and the
// RectangleShape the program's forms place on it (painted, clickable). Written from the program's calls.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    /// <summary>
    /// Draws rectangle shapes, rounded at the corners when CornerRadius is set, with optional back,
    /// solid or gradient fill and outline, on a transparent container control. The container's
    /// collection keeps each shape's Parent in step and repaints on changes. A click goes to the
    /// last-added visible, enabled shape whose bounding rectangle holds the point.
    /// </summary>
    public enum BackStyle { Transparent = 0, Opaque = 1 }
    /// <summary>
    /// This stub has only Transparent and Solid, unlike the library's FillStyle, which also has
    /// hatch patterns.
    /// </summary>
    public enum FillStyle { Transparent = 0, Solid = 1 }
    /// <summary>
    /// This stub has only None and Horizontal, unlike the library's FillGradientStyle, which also
    /// has Vertical and Central.
    /// </summary>
    public enum FillGradientStyle { None = 0, Horizontal = 1 }

    /// <summary>A shape drawn by the ShapeContainer that holds it.</summary>
    public abstract class Shape : IDisposable
    {
        private bool visible = true;
        internal ShapeContainer Parent;

        public string Name { get; set; } = "";
        public bool Visible { get => visible; set { visible = value; Parent?.Invalidate(); } }
        public bool Enabled { get; set; } = true;
        public event EventHandler Click;

        internal abstract Rectangle Bounds { get; }
        internal abstract void Paint(Graphics g);
        internal void OnClick(EventArgs e) => Click?.Invoke(this, e);

        public void Dispose() => Parent?.Shapes.Remove(this);
    }

    public class RectangleShape : Shape
    {
        private Point location;
        private Size size = new Size(75, 23);

        public RectangleShape() { }

        public Point Location { get => location; set { location = value; Parent?.Invalidate(); } }
        public Size Size { get => size; set { size = value; Parent?.Invalidate(); } }
        public Color BackColor { get; set; } = SystemColors.Control;
        public BackStyle BackStyle { get; set; }
        public Color BorderColor { get; set; } = SystemColors.WindowText;
        public int CornerRadius { get; set; }
        public Color FillColor { get; set; } = Color.Black;
        public FillStyle FillStyle { get; set; }
        public Color FillGradientColor { get; set; } = Color.White;
        public FillGradientStyle FillGradientStyle { get; set; }

        internal override Rectangle Bounds => new Rectangle(location, size);

        internal override void Paint(Graphics g)
        {
            var r = Bounds;
            if (r.Width <= 0 || r.Height <= 0) return;
            using (var path = Outline(r, CornerRadius))
            {
                if (BackStyle == BackStyle.Opaque) using (var b = new SolidBrush(BackColor)) g.FillPath(b, path);
                if (FillStyle == FillStyle.Solid)
                {
                    Brush b = FillGradientStyle == FillGradientStyle.Horizontal
                        ? new LinearGradientBrush(r, FillColor, FillGradientColor, LinearGradientMode.Horizontal)
                        : (Brush)new SolidBrush(FillColor);
                    using (b) g.FillPath(b, path);
                }
                using (var p = new Pen(BorderColor)) g.DrawPath(p, path);
            }
        }

        private static GraphicsPath Outline(Rectangle r, int radius)
        {
            var path = new GraphicsPath();
            int d = Math.Min(2 * radius, Math.Min(r.Width, r.Height));
            if (d <= 0) { path.AddRectangle(new Rectangle(r.X, r.Y, r.Width - 1, r.Height - 1)); return path; }
            var right = r.Right - 1 - d; var bottom = r.Bottom - 1 - d;
            path.AddArc(r.X, r.Y, d, d, 180, 90);
            path.AddArc(right, r.Y, d, d, 270, 90);
            path.AddArc(right, bottom, d, d, 0, 90);
            path.AddArc(r.X, bottom, d, d, 90, 90);
            path.CloseFigure();
            return path;
        }
    }

    public class ShapeCollection : Collection<Shape>
    {
        private readonly ShapeContainer owner;
        internal ShapeCollection(ShapeContainer owner) { this.owner = owner; }

        public void AddRange(Shape[] shapes) { foreach (var s in shapes) Add(s); }

        protected override void InsertItem(int index, Shape item)
        {
            base.InsertItem(index, item ?? throw new ArgumentNullException(nameof(item)));
            item.Parent = owner;
            owner.Invalidate();
        }

        protected override void RemoveItem(int index)
        {
            this[index].Parent = null;
            base.RemoveItem(index);
            owner.Invalidate();
        }

        protected override void SetItem(int index, Shape item)
        {
            this[index].Parent = null;
            base.SetItem(index, item ?? throw new ArgumentNullException(nameof(item)));
            item.Parent = owner;
            owner.Invalidate();
        }
    }

    /// <summary>A transparent control covering its parent on which shapes are drawn; a click on an enabled visible
    /// shape raises that shape's Click.</summary>
    public class ShapeContainer : Control
    {
        public ShapeContainer()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            BackColor = Color.Transparent;
            Shapes = new ShapeCollection(this);
        }

        public ShapeCollection Shapes { get; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
            foreach (var s in Shapes) if (s.Visible) s.Paint(e.Graphics);
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            for (int i = Shapes.Count - 1; i >= 0; i--)
            {
                var s = Shapes[i];
                if (s.Visible && s.Enabled && s.Bounds.Contains(e.Location)) { s.OnClick(EventArgs.Empty); break; }
            }
        }
    }
}
