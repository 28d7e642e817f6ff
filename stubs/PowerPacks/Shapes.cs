// Stand-in for Microsoft.VisualBasic.PowerPacks, which no package registry serves here.
// Only the members the program uses: a ShapeContainer that draws its line and rectangle
// shapes onto its parent control, so shapes of several containers over one picture all show.
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    public abstract class Shape
    {
        private Color borderColor = Color.Black;
        private int borderWidth = 1;

        internal ShapeContainer Container;

        /// <summary>
        /// In this stub the cursor is only stored and is never shown, whereas in PowerPacks the
        /// pointer takes this cursor while it is over the shape.
        /// </summary>
        public Cursor Cursor { get; set; }

        public Color BorderColor
        {
            get { return borderColor; }
            set { borderColor = value; Redraw(); }
        }

        public int BorderWidth
        {
            get { return borderWidth; }
            set { borderWidth = value; Redraw(); }
        }

        protected void Redraw()
        {
            if (Container != null) Container.Redraw();
        }

        internal abstract void Draw(Graphics g);
    }

    public class LineShape : Shape
    {
        private Point startPoint, endPoint;

        public Point StartPoint
        {
            get { return startPoint; }
            set { startPoint = value; Redraw(); }
        }

        public Point EndPoint
        {
            get { return endPoint; }
            set { endPoint = value; Redraw(); }
        }

        internal override void Draw(Graphics g)
        {
            using (var pen = new Pen(BorderColor, BorderWidth))
                g.DrawLine(pen, startPoint, endPoint);
        }
    }

    public class RectangleShape : Shape
    {
        private Rectangle bounds = new Rectangle(0, 0, 75, 23);

        public Point Location
        {
            get { return bounds.Location; }
            set { bounds.Location = value; Redraw(); }
        }

        public int Width
        {
            get { return bounds.Width; }
            set { bounds.Width = value; Redraw(); }
        }

        public int Height
        {
            get { return bounds.Height; }
            set { bounds.Height = value; Redraw(); }
        }

        internal override void Draw(Graphics g)
        {
            using (var pen = new Pen(BorderColor, BorderWidth))
                g.DrawRectangle(pen, bounds);
        }
    }

    public class ShapeCollection
    {
        private readonly List<Shape> items = new List<Shape>();
        private readonly ShapeContainer owner;

        internal ShapeCollection(ShapeContainer owner)
        {
            this.owner = owner;
        }

        public Shape this[int index]
        {
            get { return items[index]; }
        }

        public void Add(Shape value)
        {
            value.Container = owner;
            items.Add(value);
            owner.Redraw();
        }

        internal IEnumerable<Shape> Items
        {
            get { return items; }
        }
    }

    // Takes no room of its own: it paints its shapes in its parent's Paint event.
    public class ShapeContainer : Control
    {
        private Control painted;

        public ShapeContainer()
        {
            Shapes = new ShapeCollection(this);
        }

        public ShapeCollection Shapes { get; private set; }

        /// <summary>
        /// Every bounds request becomes zero size at the origin. A normal Control keeps the
        /// location and size it is given, so designer code that sizes the container has no effect
        /// here.
        /// </summary>
        protected override void SetBoundsCore(int x, int y, int width, int height, BoundsSpecified specified)
        {
            base.SetBoundsCore(0, 0, 0, 0, specified);
        }

        protected override void OnParentChanged(System.EventArgs e)
        {
            base.OnParentChanged(e);
            if (painted != null) painted.Paint -= PaintShapes;
            painted = Parent;
            if (painted != null) painted.Paint += PaintShapes;
            Redraw();
        }

        internal void Redraw()
        {
            if (painted != null) painted.Invalidate();
        }

        private void PaintShapes(object sender, PaintEventArgs e)
        {
            if (!Visible) return;
            foreach (Shape s in Shapes.Items) s.Draw(e.Graphics);
        }
    }
}
