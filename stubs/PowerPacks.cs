// Stand-in for Microsoft.VisualBasic.PowerPacks (the Visual Basic Power Packs line and shape
// controls: ShapeContainer, Shape, RectangleShape), which the program's frmF1_Entry uses to draw
// two rectangles on its entry panel. Only the members the program calls are here.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    // The control that holds the shapes and paints them on its surface.
    public class ShapeContainer : Control
    {
        public ShapeContainer()
        {
            Shapes = new ShapeCollection(this);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }

        public ShapeCollection Shapes { get; }

        // Shapes follow the form's automatic scaling, so they stay around the controls they frame.
        protected override void ScaleControl(SizeF factor, BoundsSpecified specified)
        {
            base.ScaleControl(factor, specified);
            foreach (Shape shape in Shapes)
                shape.Scale(factor, specified);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (Shape shape in Shapes)
                shape.Draw(e.Graphics);
        }
    }

    public class ShapeCollection : List<Shape>
    {
        private readonly ShapeContainer owner;

        internal ShapeCollection(ShapeContainer owner)
        {
            this.owner = owner;
        }

        public new void AddRange(IEnumerable<Shape> shapes)
        {
            foreach (Shape shape in shapes)
            {
                shape.Parent = owner;
                Add(shape);
            }
            owner.Invalidate();
        }
    }

    public abstract class Shape
    {
        public string Name { get; set; }

        public ShapeContainer Parent { get; internal set; }

        protected internal abstract void Draw(Graphics graphics);

        protected internal abstract void Scale(SizeF factor, BoundsSpecified specified);

        protected void Repaint()
        {
            Parent?.Invalidate();
        }
    }

    public class RectangleShape : Shape
    {
        private Point location;
        private Size size = new Size(75, 23);

        public Point Location
        {
            get { return location; }
            set { location = value; Repaint(); }
        }

        public Size Size
        {
            get { return size; }
            set { size = value; Repaint(); }
        }

        protected internal override void Scale(SizeF factor, BoundsSpecified specified)
        {
            if ((specified & BoundsSpecified.Location) != 0)
                location = new Point((int)Math.Round(location.X * factor.Width), (int)Math.Round(location.Y * factor.Height));
            if ((specified & BoundsSpecified.Size) != 0)
                size = new Size((int)Math.Round(size.Width * factor.Width), (int)Math.Round(size.Height * factor.Height));
            Repaint();
        }

        protected internal override void Draw(Graphics graphics)
        {
            using (Pen pen = new Pen(SystemColors.WindowText))
                graphics.DrawRectangle(pen, new Rectangle(location, size));
        }
    }
}
