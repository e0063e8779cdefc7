/*
 * Records drawing requests as plain data objects in one list, for other code to turn into page
 * content later; nothing is drawn here. Each public Add overload converts its arguments to float
 * values and passes them to a single core method per shape kind. That core method creates a nested
 * item object, fills in its fields and appends it to Shapes, so the list keeps the order of the
 * calls. Several shape kinds share one item type and differ only by a flag: polygon and polyline,
 * arc and pie, circle and square. One pen and one brush belong to the whole path and are not
 * stored per shape.
 */
namespace Obretec.PDFOneCreate
{
	using System.Drawing;
	using System.Collections;

	// DESCRIPTION
	//
	// This is the class used to collect different shapes to be drawn on a PDF document.
	// 
	public class PDFPath
	{
		/// <summary>
		/// Shared by every shape in the path. The constructor sets it to a black pen, and the
		/// setter stores any value, including null, with no check.
		/// </summary>
		private Pen pen;

		public Pen Pen 
		{
			get { return pen; }
			set { pen = value; }
		}

		/// <summary>
		/// Typed as SolidBrush, so a fill can only be a single colour. The constructor sets it to
		/// black, and like the pen it applies to the whole path.
		/// </summary>
		private SolidBrush brush;

		public SolidBrush Brush 
		{
			get { return brush; }
			set { brush = value; }
		}
		
		/// <summary>
		/// Holds items of the nested types below in insertion order, typed only as object, so a
		/// reader must test the type of each entry. Every core Add method recreates the list if it
		/// is null, because this internal field can be set to null from elsewhere in the assembly.
		/// </summary>
		internal ArrayList Shapes;
		
		/// <summary>
		/// Starts with a black pen of the default width, a black brush and an empty shape list.
		/// </summary>
		public PDFPath()
		{
			pen = new Pen(Color.Black);
			brush = new SolidBrush(Color.Black);
			Shapes = new ArrayList();
		}

		/// <summary>
		/// Core line method. There is no validation, so a zero-length line or NaN coordinates are
		/// stored as given.
		/// </summary>
		public void AddLine(float startX, float startY, float endX, float endY)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			LineSegment line = new LineSegment();
			line.StartX = startX;
			line.StartY = startY;
			line.EndX = endX;
			line.EndY = endY;
			Shapes.Add(line);
		}

		/// <summary>
		/// The int overloads cast to float. Values above 2^24 can lose precision: 16777217 is
		/// stored as 16777216.
		/// </summary>
		public void AddLine(int startX, int startY, int endX, int endY)
		{
			AddLine((float)startX, (float)startY, (float)endX, (float)endY);
		}

		public void AddLine(PointF startP, PointF endP)
		{
			AddLine(startP.X, startP.Y, endP.X, endP.Y);
		}

		public void AddLine(Point startP, Point endP)
		{
			AddLine((float)startP.X, (float)startP.Y, (float)endP.X, (float)endP.Y);
		}

		/// <summary>
		/// Core rectangle method. A negative width or height is kept as is, and an item with both
		/// flags false is still added to the list.
		/// </summary>
		public void AddRectangle(float x, float y, float width, float height, bool isFill, bool isStroke)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			RectangleItem rectangle = new RectangleItem();
			rectangle.Bounds = new RectangleF(x, y, width, height);
			rectangle.IsFill = isFill;
			rectangle.IsStroke = isStroke;
			Shapes.Add(rectangle);
		}

		/// <summary>
		/// Overloads without the flags default to outline only, with isFill false and isStroke
		/// true. The round-rectangle, Bézier and square overloads use the same default.
		/// </summary>
		public void AddRectangle(float x, float y, float width, float height)
		{
			AddRectangle(x, y, width, height, false, true);
		}

		public void AddRectangle(int x, int y, int width, int height, bool isFill, bool isStroke)
		{
			AddRectangle((float)x, (float)y, (float)width, (float)height, isFill, isStroke);
		}

		public void AddRectangle(RectangleF rect, bool isFill, bool isStroke)
		{
			AddRectangle(rect.X, rect.Y, rect.Width, rect.Height, isFill, isStroke);
		}

		public void AddRectangle(Rectangle rect, bool isFill, bool isStroke)
		{
			AddRectangle((float)rect.X, (float)rect.Y, (float)rect.Width, (float)rect.Height, isFill, isStroke);
		}

		/// <summary>
		/// Core ellipse method. RectangleF is a struct, so the bounds are copied into the item, and
		/// later changes to the caller's rectangle have no effect on it.
		/// </summary>
		public void AddEllipse(RectangleF rect, bool isFill, bool isStroke)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			EllipseItem ellipse = new EllipseItem();
			ellipse.Bounds = rect;
			ellipse.IsFill = isFill;
			ellipse.IsStroke = isStroke;
			Shapes.Add(ellipse);
			return;
		}

		public void AddEllipse(Rectangle rect, bool isFill, bool isStroke)
		{
			// Uses the built-in explicit conversion from Rectangle to RectangleF.
			AddEllipse((RectangleF)rect, isFill, isStroke);
		}

		public void AddEllipse(float x, float y, float width, float height, bool isFill, bool isStroke)
		{
			AddEllipse(new RectangleF(x, y, width, height), isFill, isStroke);
		}

		public void AddEllipse(int x, int y, int width, int height, bool isFill, bool isStroke) 
		{
			AddEllipse(new RectangleF((float)x, (float)y, (float)width, (float)height), isFill, isStroke);
		}

		/// <summary>
		/// Core method for closed polygons. Both arrays are stored by reference, not copied, so if
		/// the caller changes them later, the stored shape changes too. The two array lengths are
		/// never compared with each other.
		/// </summary>
		public void AddPolygon(float[] xPoints, float[] yPoints, bool isFill, bool isStroke)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			PolygonItem polygon = new PolygonItem();
			polygon.XPoints = xPoints;
			polygon.YPoints = yPoints;
			polygon.IsFill = isFill;
			polygon.IsStroke = isStroke;
			// IsOpen false is the only thing that marks this item as a polygon rather than a
			// polyline.
			polygon.IsOpen = false;
			
			Shapes.Add(polygon);
		}

		/// <summary>
		/// Splits the points into two parallel arrays. For example, {(1,2),(3,4)} gives x {1,3} and
		/// y {2,4}. A null array throws when its Length is read.
		/// </summary>
		public void AddPolygon(PointF[] points, bool isFill, bool isStroke)
		{
			float[] xPoints = new float[points.Length] ;
			float[] yPoints = new float[points.Length] ;
			for (int i = 0; i < points.Length; i++)
			{
				xPoints[i] = points[i].X;
				yPoints[i] = points[i].Y;
			}
			AddPolygon(xPoints, yPoints, isFill, isStroke);
		}

		public void AddPolygon(Point[] points, bool isFill, bool isStroke)
		{
			PointF[] plist = new PointF[points.Length];
			for (int i = 0; i < plist.Length; i++)
				plist[i] = points[i];
			AddPolygon(plist, isFill, isStroke);
		}

		/// <summary>
		/// Copies each int array into a new float array. The copies keep whatever lengths the
		/// caller passed, even if the two lengths differ.
		/// </summary>
		public void AddPolygon(int[] xPoints, int[] yPoints, bool isFill, bool isStroke)
		{
			float[] m_xPoints = new float[xPoints.Length];
			for (int i = 0; i < m_xPoints.Length; i++)
				m_xPoints[i] = xPoints[i];

			float[] m_yPoints = new float[yPoints.Length];
			for (int i = 0; i < m_yPoints.Length; i++)
				m_yPoints[i] = yPoints[i];

			AddPolygon(m_xPoints, m_yPoints, isFill, isStroke);
		}

		/// <summary>
		/// Core arc method. IsFill and IsStroke are not assigned, so they keep their default value
		/// of false. UseCenter false is what tells an arc apart from a pie.
		/// </summary>
		public void AddArc(RectangleF rect, float startAngle, float sweepAngle)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			ArcItem arc = new ArcItem();
			arc.Bounds = rect;
			arc.StartAngle = startAngle;
			arc.SweepAngle = sweepAngle;
			arc.UseCenter = false;
			Shapes.Add(arc);
		}

		public void AddArc(float x, float y, float width, float height, float startAngle, float sweepAngle)
		{
			AddArc(new RectangleF(x, y, width, height), startAngle, sweepAngle);
		}

		public void AddArc(Rectangle rect, float startAngle, float sweepAngle)
		{
			AddArc((RectangleF)rect, startAngle, sweepAngle);
		}

		public void AddArc(int x, int y, int width, int height, float startAngle, float sweepAngle)
		{
			AddArc(new RectangleF((float)x, (float)y, (float)width, (float)height), startAngle, sweepAngle);
		}

		/// <summary>
		/// Core circle method. It stores the point and radius as given, and IsSquare false tells it
		/// apart from a square, which uses the same item type.
		/// </summary>
		public void AddCircle(float x, float y, float radius, bool isFill, bool isStroke)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			CircleItem circle = new CircleItem();
			circle.X = x;
			circle.Y = y;
			circle.Radius = radius;
			circle.IsFill = isFill;
			circle.IsStroke = isStroke;
			circle.IsSquare = false;
			Shapes.Add(circle);
		}

		public void AddCircle(int x, int y, float radius, bool isFill, bool isStroke)
		{
			AddCircle((float)x, (float)y, radius, isFill, isStroke);
		}

		public void AddCircle(PointF points, float radius, bool isFill, bool isStroke)
		{
			AddCircle(points.X, points.Y, radius, isFill, isStroke);
		}

		public void AddCircle(Point points, float radius, bool isFill, bool isStroke)
		{
			AddCircle((float)points.X, (float)points.Y, radius, isFill, isStroke);
		}

		/// <summary>
		/// Core polyline method. It reuses PolygonItem with IsOpen true. Fill is always false and
		/// stroke always true, so no overload offers a fill option. As with AddPolygon, the arrays
		/// are stored by reference.
		/// </summary>
		public void AddPolyline(float[] xPoints, float[] yPoints)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			PolygonItem polygon = new PolygonItem();
			polygon.XPoints = xPoints;
			polygon.YPoints = yPoints;
			polygon.IsFill = false;
			polygon.IsStroke = true;
			polygon.IsOpen = true;
			Shapes.Add(polygon);
		}

		/// <summary>
		/// Builds parallel x and y arrays in the same way as AddPolygon(PointF[]), then hands them
		/// to the float-array core method.
		/// </summary>
		public void AddPolyline(PointF[] points)
		{
			float[] x = new float[points.Length] ;
			float[] y = new float[points.Length] ;
			for (int i = 0; i < points.Length; i++)
			{
				x[i] = points[i].X;
				y[i] = points[i].Y;
			}
			AddPolyline(x, y);
		}

		public void AddPolyline(Point[] points)
		{
			PointF[] plist = new PointF[points.Length];
			for (int i = 0; i < plist.Length; i++)
				plist[i] = points[i];
			AddPolyline(plist);
		}

		/// <summary>
		/// The int arrays are copied into new float arrays, so the caller's arrays are not kept.
		/// </summary>
		public void AddPolyline(int[] xPoints, int[] yPoints)
		{
			float[] m_xPoints = new float[xPoints.Length];
			for (int i = 0; i < m_xPoints.Length; i++)
				m_xPoints[i] = xPoints[i];

			float[] m_yPoints = new float[yPoints.Length];
			for (int i = 0; i < m_yPoints.Length; i++)
				m_yPoints[i] = yPoints[i];

			AddPolyline(m_xPoints, m_yPoints);
		}

		/// <summary>
		/// Core pie method. It stores the same fields as an arc, but with UseCenter true and the
		/// fill and stroke flags taken from the caller.
		/// </summary>
		public void AddPie(RectangleF rect, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			ArcItem arc = new ArcItem();
			arc.Bounds = rect;
			arc.StartAngle = startAngle;
			arc.SweepAngle = sweepAngle;
			arc.IsFill = isFill;
			arc.IsStroke = isStroke;
			arc.UseCenter = true;
			Shapes.Add(arc);
		}

		public void AddPie(int x, int y, int width, int height, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{
			AddPie(new RectangleF((float)x, (float)y, (float)width, (float)height), startAngle, sweepAngle, isFill, isStroke);
		}

		public void AddPie(Rectangle rect, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{
			AddPie((RectangleF)rect, startAngle, sweepAngle, isFill, isStroke);
		}

		public void AddPie(float x, float y, float width, float height, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{	
			AddPie(new RectangleF(x, y, width, height), startAngle, sweepAngle, isFill, isStroke);
		}

		/// <summary>
		/// Core rounded-rectangle method. The corner arc width and height are stored unchecked,
		/// even if they are zero, negative or larger than the bounds.
		/// </summary>
		public void AddRoundRect(float x, float y, float width, float height, float arcWidth, float arcHeight, bool isFill, bool isStroke)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			RoundRectItem roundRect = new RoundRectItem();
			roundRect.Bounds = new RectangleF(x, y, width, height);
			roundRect.ArcWidth = arcWidth;
			roundRect.ArcHeight = arcHeight;
			roundRect.IsFill = isFill;
			roundRect.IsStroke = isStroke;
			Shapes.Add(roundRect);
		}

		public void AddRoundRect(float x, float y, float width, float height, float arcWidth, float arcHeight)
		{
			AddRoundRect(x, y, width, height, arcWidth, arcHeight, false, true);
		}

		public void AddRoundRect(RectangleF rect, float arcWidth, float arcHeight)
		{
			AddRoundRect(rect.X, rect.Y, rect.Width, rect.Height, arcWidth, arcHeight, false, true);
		}

		public void AddRoundRect(int x, int y, int width, int height, float arcWidth, float arcHeight, bool isFill, bool isStroke)
		{
			AddRoundRect((float)x, (float)y, (float)width, (float)height, arcWidth, arcHeight, isFill, isStroke);
		}

		public void AddRoundRect(int x, int y, int width, int height, float arcWidth, float arcHeight)
		{
			AddRoundRect((float)x, (float)y, (float)width, (float)height, arcWidth, arcHeight, false, true);
		}

		public void AddRoundRect(Rectangle rect, float arcWidth, float arcHeight)
		{
			AddRoundRect((float)rect.X, (float)rect.Y, (float)rect.Width, (float)rect.Height, arcWidth, arcHeight, false, true);
		}

		/// <summary>
		/// Takes a single control point but stores a four-point item. The first control point is
		/// set to the start point and the second to the given point. For example, start (0,0), ctrl
		/// (5,10) and end (10,0) give Ctrl1 (0,0) and Ctrl2 (5,10).
		/// </summary>
		public void AddBezierCurve(float startX, float startY, float ctrlX, float ctrlY, float endX, float endY, bool isFill, bool isStroke)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			BezierItem bezier = new BezierItem();
			bezier.StartX = startX;
			bezier.StartY = startY;
			bezier.Ctrl1X = startX;
			bezier.Ctrl1Y = startY;
			bezier.Ctrl2X = ctrlX;
			bezier.Ctrl2Y = ctrlY;
			bezier.EndX = endX;
			bezier.EndY = endY;
			bezier.IsFill = isFill;
			bezier.IsStroke = isStroke;
			Shapes.Add(bezier);
		}

		public void AddBezierCurve(float startX, float startY, float ctrlX, float ctrlY, float endX, float endY)
		{
			AddBezierCurve(startX, startY, ctrlX, ctrlY, endX, endY, false, true);
		}

		public void AddBezierCurve(int startX, int startY, int ctrlX, int ctrlY, int endX, int endY)
		{
			AddBezierCurve((float)startX, (float)startY, (float)ctrlX, (float)ctrlY, (float)endX, (float)endY, false, true);
		}

		public void AddBezierCurve(int startX, int startY, int ctrlX, int ctrlY, int endX, int endY, bool isFill, bool isStroke)
		{
			AddBezierCurve((float)startX, (float)startY, (float)ctrlX, (float)ctrlY, (float)endX, (float)endY, isFill, isStroke);
		}

		/// <summary>
		/// Core cubic method. It stores both control points exactly as given.
		/// </summary>
		public void AddBezierCurve(float startX, float startY, float ctrlX1, float ctrlY1, float ctrlX2, float ctrlY2, float endX, float endY, bool isFill, bool isStroke)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			BezierItem bezier = new BezierItem();
			bezier.StartX = startX;
			bezier.StartY = startY;
			bezier.Ctrl1X = ctrlX1;
			bezier.Ctrl1Y = ctrlY1;
			bezier.Ctrl2X = ctrlX2;
			bezier.Ctrl2Y = ctrlY2;
			bezier.EndX = endX;
			bezier.EndY = endY;
			bezier.IsFill = isFill;
			bezier.IsStroke = isStroke;
			Shapes.Add(bezier);
		}

		public void AddBezierCurve(float startX, float startY, float ctrlX1, float ctrlY1, float ctrlX2, float ctrlY2, float endX, float endY)
		{
			AddBezierCurve(startX, startY, ctrlX1, ctrlY1, ctrlX2, ctrlY2, endX, endY, false, true);
		}
		
		public void AddBezierCurve(int startX, int startY, int ctrlX1, int ctrlY1, int ctrlX2, int ctrlY2, int endX, int endY)
		{
			AddBezierCurve((float)startX, (float)startY, (float)ctrlX1, (float)ctrlY1, (float)ctrlX2, (float)ctrlY2, (float)endX, (float)endY, false, true);
		}

		public void AddBezierCurve(int startX, int startY, int ctrlX1, int ctrlY1, int ctrlX2, int ctrlY2, int endX, int endY, bool isFill, bool isStroke)
		{
			AddBezierCurve((float)startX, (float)startY, (float)ctrlX1, (float)ctrlY1, (float)ctrlX2, (float)ctrlY2, (float)endX, (float)endY, isFill, isStroke);
		}

		/// <summary>
		/// Reuses CircleItem with IsSquare true, and puts the side length into the Radius field.
		/// For a square, Radius therefore holds the length passed in.
		/// </summary>
		public void AddSquare(float x, float y, float length, bool isFill, bool isStroke)
		{
			if (Shapes == null)
				Shapes = new ArrayList();

			CircleItem square = new CircleItem();
			square.X = (float)x;
			square.Y = (float)y;
			square.Radius = length;
			square.IsFill = isFill;
			square.IsStroke = isStroke;
			square.IsSquare = true;
			Shapes.Add(square);
		}

		public void AddSquare(float x, float y, float length)
		{
			AddSquare(x, y, length, false, true);
		}
		
		public void AddSquare(int x, int y, int length, bool isFill, bool isStroke)
		{
			AddSquare((float)x, (float)y, (float)length, isFill, isStroke);
		}

		public void AddSquare(int x, int y, int length)
		{
			AddSquare((float)x, (float)y, (float)length, false, true);
		}

		/// <summary>
		/// The nested item types hold data only: internal fields with no behaviour. They are
		/// created only by the Add methods above and read from Shapes by other code in the
		/// assembly.
		/// </summary>
		internal class LineSegment
		{
			internal float StartX;
			internal float StartY;
			internal float EndX;
			internal float EndY;
		}

		internal class RectangleItem
		{
			internal RectangleF Bounds;
			internal bool IsFill;
			internal bool IsStroke;
		}

		internal class EllipseItem
		{
			internal RectangleF Bounds;
			internal bool IsFill;
			internal bool IsStroke;
		}

		/// <summary>
		/// Used for both polygons and polylines. IsOpen false means closed, from AddPolygon, and
		/// true means open, from AddPolyline.
		/// </summary>
		internal class PolygonItem
		{
			internal float[] XPoints;
			internal float[] YPoints;
			internal bool IsFill;
			internal bool IsStroke;
			internal bool IsOpen;
		}

		/// <summary>
		/// Used for both arcs and pies. UseCenter true comes only from AddPie, and for plain arcs
		/// the fill and stroke flags stay false.
		/// </summary>
		internal class ArcItem
		{
			internal RectangleF Bounds;
			internal float StartAngle;
			internal float SweepAngle;
			internal bool IsFill;
			internal bool IsStroke;
			internal bool UseCenter;
		}

		/// <summary>
		/// Used for both circles and squares. When IsSquare is true, Radius holds the side length
		/// passed to AddSquare.
		/// </summary>
		internal class CircleItem
		{
			internal float X;
			internal float Y;
			internal float Radius;
			internal bool IsFill;
			internal bool IsStroke;
			internal bool IsSquare;
		}

		internal class RoundRectItem
		{
			internal RectangleF Bounds;
			internal float ArcWidth;
			internal float ArcHeight;
			internal bool IsFill;
			internal bool IsStroke;
		}

		/// <summary>
		/// Always has two control points. The single-control overloads fill Ctrl1 with the start
		/// point.
		/// </summary>
		internal class BezierItem
		{
			internal float StartX;
			internal float StartY;
			internal float Ctrl1X;
			internal float Ctrl1Y;
			internal float Ctrl2X;
			internal float Ctrl2Y;
			internal float EndX;
			internal float EndY;
			internal bool IsFill;
			internal bool IsStroke;
		}
	}
}
