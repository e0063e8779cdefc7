namespace Obretec.PDFOneCreate
{
	using System;
	using System.Text;
	using System.Collections;
	using System.Drawing;
	using System.Windows.Forms;

	/// <summary>PDFPage class can have child objects like comments and widget annotations.
	/// <seealso cref="PDFPageCollection"/></summary>
	public abstract partial class CstPDFPage : Obretec.PDFOneCreate.PDFNode
	{
		/// <summary>Writes a cubic curve from a start point through two control points to an end point, then fills and/or strokes it.</summary>
		/// <param name="startX">X co-ordinate of the start point</param>
		/// <param name="startY">Y co-ordinate of the start point</param>
		/// <param name="ctrl1X">X co-ordinate of the first control point</param>
		/// <param name="ctrl1Y">Y co-ordinate of the first control point</param>
		/// <param name="ctrl2X">X co-ordinate of the second control point</param>
		/// <param name="ctrl2Y">Y co-ordinate of the second control point</param>
		/// <param name="endX">X co-ordinate of the end point</param>
		/// <param name="endY">Y co-ordinate of the end point</param>
		/// <param name="isFill">true to fill the shape</param>
		/// <param name="isStroke">true to stroke the shape</param>
		/// <param name="brush">The color of a brush with which to fill a shape.</param>
		/// <param name="pen">The color and width of a pen with which to stroke a shape.</param>
		/// <param name="unit">Indicates whether the units are in Millimeters, Inches or Points</param>
		internal void WriteArc(float startX,float startY,float ctrl1X,float ctrl1Y,float ctrl2X,float ctrl2Y,float endX,float endY,bool isFill,bool isStroke,System.Drawing.SolidBrush brush,System.Drawing.Pen pen,Obretec.PDFOneCreate.PDFMeasurementUnit unit)
		{
			WriteOperatorSetup();
			string b = "";
			try
			{
				if(IsClipped)
				{
					if(!(PdfConverter.ConvertToPoints(unit,startX)+MarginLeft <= PageWidth-RightMargin))
						{ WriteOperatorPrefix(); return; }
					if(!(PdfConverter.ConvertToPoints(unit,startY)+BorderTop+BorderLeft <= PageHeight-BottomMargin))
						{ WriteOperatorPrefix(); return; }
				}

				startX = PdfConverter.ConvertToPoints(unit,startX)+OffsetX;
				startY = PdfConverter.ConvertYFromUnits(unit,startY,PageHeight)+OffsetY;
				endX = PdfConverter.ConvertToPoints(unit,endX)+OffsetX;
				endY = PdfConverter.ConvertYFromUnits(unit,endY,PageHeight)+OffsetY;
				ctrl1X = PdfConverter.ConvertToPoints(unit,ctrl1X)+OffsetX;
				ctrl1Y = PdfConverter.ConvertYFromUnits(unit,ctrl1Y,PageHeight)+OffsetY;
				ctrl2X = PdfConverter.ConvertToPoints(unit,ctrl2X)+OffsetX;
				ctrl2Y = PdfConverter.ConvertYFromUnits(unit,ctrl2Y,PageHeight)+OffsetY;

				if(IsClipped)
				{
					startX += MarginLeft;
					startY -= BorderTop+BorderLeft;
					endX += MarginLeft;
					endY -= BorderTop+BorderLeft;
					ctrl1X += MarginLeft;
					ctrl1Y -= BorderTop+BorderLeft;
					ctrl2X += MarginLeft;
					ctrl2Y -= BorderTop+BorderLeft;
					WriteTransform();
				}

				BuildDrawCommand(isFill,isStroke,brush,pen,Style);

				b = string.Concat(" ",
					startX.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("",99098571)),(System.IFormatProvider)PdfConstants.InvariantCulture),
					" ",
					startY.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("",58113379)),(System.IFormatProvider)PdfConstants.InvariantCulture));
				b = string.Concat(b," ",string.Intern(StringDecoder.StringDecryptor.Decrypt("",1054993249)));
				b = string.Concat(b," ",
					ctrl1X.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("",586013599)),(System.IFormatProvider)PdfConstants.InvariantCulture),
					" ",
					ctrl1Y.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("",1817677146)),(System.IFormatProvider)PdfConstants.InvariantCulture));
				b = string.Concat(b," ",
					ctrl2X.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("",481329862)),(System.IFormatProvider)PdfConstants.InvariantCulture),
					" ",
					ctrl2Y.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("",589479261)),(System.IFormatProvider)PdfConstants.InvariantCulture));
				b = string.Concat(new object[] { b, ' ',
					endX.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("",568627296)),(System.IFormatProvider)PdfConstants.InvariantCulture),
					' ',
					endY.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("",538416726)),(System.IFormatProvider)PdfConstants.InvariantCulture),
					' ',
					string.Intern(StringDecoder.StringDecryptor.Decrypt("",1461620566)) });
				ContentStream.Stream.Write(PdfConverter.StringToBytes(b),0,b.Length);

				if(isFill || isStroke)
				{
					if(!isStroke)
						b = string.Concat(" ",string.Intern(StringDecoder.StringDecryptor.Decrypt("",1136391029)));
					else if(isFill)
						b = string.Concat(" ",string.Intern(StringDecoder.StringDecryptor.Decrypt("",1768710917)));
					else
						b = string.Concat(" ",string.Intern(StringDecoder.StringDecryptor.Decrypt("",568255928)));
					ContentStream.Stream.Write(PdfConverter.StringToBytes(b),0,b.Length);
				}

				WriteOperatorPrefix();
				LastX = endX;
				LastY = endY;
			}
			catch(System.Exception excep)
			{
				throw new Obretec.PDFOneCreate.PDFException(excep.Message);
			}
		}

		/// <summary>Saves the graphic state before a shape is written.</summary>
		void WriteOperatorSetup()
		{
			ContentStream.Stream.Write(PdfConverter.StringToBytes(string.Intern(StringDecoder.StringDecryptor.Decrypt("",1093269052))),0,3);
		}

		/// <summary>Restores the graphic state after a shape is written.</summary>
		void WriteOperatorPrefix()
		{
			if(ContentStream==null) ContentStream = new PDFStream();

			ContentStream.Stream.Write(PdfConverter.StringToBytes(string.Intern(StringDecoder.StringDecryptor.Decrypt("",992398136))),0,2);
		}

		/// <summary>Draws a square of side length. Uses current graphic state properties.</summary>
		/// <param name="pen">The color and width of a pen with which to stroke a shape. Set to null to just fill</param>
		/// <param name="x">X-coordinate of the square's upper-left corner.</param>
		/// <param name="y">Y-coordinate of the square's upper-left corner.</param>
		/// <param name="length">Square's length.</param>
		/// <param name="isFill">true to indicate If the current graphic state's brush's color should be used to fill the shape. false to indicate that the square should not be filled</param>
		/// <param name="isStroke">true to indicate If the current graphic state's pen's color and width should be used to stroke the shape. false to indicate that the square should not be stroked</param>
		public void DrawSquare(System.Drawing.Pen pen, float x, float y, float length, bool isFill, bool isStroke)
		{
			WriteRectangle(x,y,length,length,isFill,isStroke,FillBrush,pen,Unit);
		}

		/// <summary>Draws a square of side length. Uses current graphic state properties and strokes it without filling.</summary>
		/// <param name="pen">The color and width of a pen with which to stroke a shape. Set to null to just fill</param>
		/// <param name="x">X-coordinate of the square's upper-left corner.</param>
		/// <param name="y">Y-coordinate of the square's upper-left corner.</param>
		/// <param name="length">Square's length.</param>
		public void DrawSquare(System.Drawing.Pen pen, float x, float y, float length)
		{
			WriteRectangle(x,y,length,length,false,true,FillBrush,pen,Unit);
		}

		/// <summary>Draws the shapes held by a PDFPath object, using the path's pen and brush.
		/// </summary>
		/// <param name="path">The path to draw.</param>
		public void DrawPath(Obretec.PDFOneCreate.PDFPath path)
		{
			WritePathElements(path.Pen,path.Brush,path,Unit);
		}

		/// <summary>Draws the shapes held by a PDFPath object, using the given pen and the path's brush.
		/// </summary>
		/// <param name="pen">The color and width of a pen with which to stroke a shape.</param>
		/// <param name="path">The path to draw.</param>
		public void DrawPath(System.Drawing.Pen pen, Obretec.PDFOneCreate.PDFPath path)
		{
			WritePathElements(pen,path.Brush,path,Unit);
		}

		/// <summary>Draws the shapes held by a PDFPath object, using the path's pen and the given brush.
		/// </summary>
		/// <param name="brush">The brush that determines the color of the path drawn.</param>
		/// <param name="path">The path to draw.</param>
		public void DrawPath(System.Drawing.Brush brush, Obretec.PDFOneCreate.PDFPath path)
		{
			WritePathElements(path.Pen,brush,path,Unit);
		}

		/// <summary>Draws the shapes held by a PDFPath object, using the given pen and brush.
		/// </summary>
		/// <param name="pen">The color and width of a pen with which to stroke a shape.</param>
		/// <param name="brush">The brush that determines the color of the path drawn.</param>
		/// <param name="path">The path to draw.</param>
		public void DrawPath(System.Drawing.Pen pen,System.Drawing.Brush brush, Obretec.PDFOneCreate.PDFPath path)
		{
			WritePathElements(pen,brush,path,Unit);
		}

		/// <summary>Takes care of drawing any path. The current pen and brush are restored afterwards.</summary>
		/// <param name="pen">The color and width of a pen with which to stroke a shape.</param>
		/// <param name="brush">The color of a brush with which to fill a shape. Black is used when it is not a solid brush.</param>
		/// <param name="path">Object that holds the shapes to draw.</param>
		/// <param name="unit">Indicates whether the units are in Millimeters, Inches or Points</param>
		internal void WritePathElements(System.Drawing.Pen pen,System.Drawing.Brush brush,Obretec.PDFOneCreate.PDFPath path,Obretec.PDFOneCreate.PDFMeasurementUnit unit)
		{
			if(path==null)
				return;
			if(path.Shapes==null)
				return;

			System.Drawing.Pen savedPen = (System.Drawing.Pen)this.StrokePen.Clone();
			this.StrokePen = pen;
			System.Drawing.SolidBrush Brush = brush as System.Drawing.SolidBrush;
			if(Brush==null)
				Brush = (System.Drawing.SolidBrush)System.Drawing.Brushes.Black;
			System.Drawing.SolidBrush savedBrush = (System.Drawing.SolidBrush)this.FillBrush.Clone();
			this.FillBrush = Brush;

			int count = path.Shapes.Count;
			for(int loop = 0;loop < count; loop++)
			{
				Obretec.PDFOneCreate.PDFPath.LineSegment line = path.Shapes[loop] as Obretec.PDFOneCreate.PDFPath.LineSegment;
				if(line!=null)
				{
					this.WriteLineSegment(line.StartX,line.StartY,line.EndX,line.EndY,pen,unit);
					continue;
				}

				Obretec.PDFOneCreate.PDFPath.EllipseItem ellipse = path.Shapes[loop] as Obretec.PDFOneCreate.PDFPath.EllipseItem;
				if(ellipse!=null)
				{
					this.DrawEllipseBounds(
						ellipse.Bounds.X,ellipse.Bounds.Y,ellipse.Bounds.X+ellipse.Bounds.Width,
						ellipse.Bounds.Y+ellipse.Bounds.Height,ellipse.IsFill,ellipse.IsStroke,Brush,pen,unit);
				}

				Obretec.PDFOneCreate.PDFPath.RectangleItem rectangle = path.Shapes[loop] as Obretec.PDFOneCreate.PDFPath.RectangleItem;
				if(rectangle!=null)
				{
					this.WriteRectangle(rectangle.Bounds.X,rectangle.Bounds.Y,rectangle.Bounds.Width,rectangle.Bounds.Height,rectangle.IsFill,rectangle.IsStroke,Brush,pen,unit);
				}

				Obretec.PDFOneCreate.PDFPath.PolygonItem polygon = path.Shapes[loop] as Obretec.PDFOneCreate.PDFPath.PolygonItem;
				if(polygon!=null)
				{
					if(polygon.IsOpen)
						this.WritePolyline(polygon.XPoints,polygon.YPoints,Brush,pen,unit);
					else
						this.WritePath(polygon.XPoints,polygon.YPoints,polygon.IsFill,polygon.IsStroke,Brush,pen,unit);
				}

				Obretec.PDFOneCreate.PDFPath.ArcItem arc = path.Shapes[loop] as Obretec.PDFOneCreate.PDFPath.ArcItem;
				if(arc!=null)
				{
					if(arc.UseCenter)
						this.WritePie(arc.Bounds.X,arc.Bounds.Y,arc.Bounds.Width,arc.Bounds.Height,arc.StartAngle,arc.SweepAngle,arc.IsFill,arc.IsStroke,Brush,pen,unit);
					else
						this.WriteArcPath(arc.Bounds,arc.StartAngle,arc.SweepAngle,Brush,pen,unit);
				}

				Obretec.PDFOneCreate.PDFPath.CircleItem circle = path.Shapes[loop] as Obretec.PDFOneCreate.PDFPath.CircleItem;
				if(circle!=null)
				{
					if(circle.IsSquare)
						this.WriteRectangle(circle.X,circle.Y,circle.Radius,circle.Radius,circle.IsFill,circle.IsStroke,Brush,pen,unit);
					else
					{
						float left=circle.X-circle.Radius,
							top=circle.Y-circle.Radius,
							right=circle.X+circle.Radius,
							bottom=circle.Y+circle.Radius;

						this.DrawEllipseBounds(
						left,top,right,bottom,circle.IsFill,circle.IsStroke,Brush,pen,unit);
					}
				}

				Obretec.PDFOneCreate.PDFPath.RoundRectItem roundRect = path.Shapes[loop] as Obretec.PDFOneCreate.PDFPath.RoundRectItem;
				if(roundRect!=null)
				{
					this.RenderBezierPath(roundRect.Bounds.X,roundRect.Bounds.Y,roundRect.Bounds.Width,roundRect.Bounds.Height,roundRect.ArcWidth,roundRect.ArcHeight,roundRect.IsFill,roundRect.IsStroke,Brush,pen,unit);
				}

				Obretec.PDFOneCreate.PDFPath.BezierItem bezier = path.Shapes[loop] as Obretec.PDFOneCreate.PDFPath.BezierItem;
				if(bezier!=null)
				{
					this.WriteArc(bezier.StartX,bezier.StartY,bezier.Ctrl1X,bezier.Ctrl1Y,bezier.Ctrl2X,bezier.Ctrl2Y,bezier.EndX,bezier.EndY,bezier.IsFill,bezier.IsStroke,Brush,pen,unit);
				}
			}

			this.StrokePen = (System.Drawing.Pen)savedPen.Clone();
			this.FillBrush = (System.Drawing.SolidBrush)savedBrush.Clone();
		}

		/// <summary>Takes care of adding a widget annotation, a comment, or adding any object that can store child objects.</summary>
		/// <param name="annotation">Object to add.</param>
		internal virtual void AddAnnotation(PDFAnnotation annotation)
		{
			if(annotation==null)
				return;
			if(Document!=null && !Document.security.allowCommenting)
				throw new PDFException(PdfConstants.ResourceStore.GetString("PDF_832"));
			if(Annotations==null)
					Annotations = new System.Collections.ArrayList();
			annotation.Context = Style;
			Annotations.Add(annotation);
			annotation.MeasurementUnit = Unit;
		}
	}//end of CstPDFPage class
}//end of namespace Obretec.PDFOneCreate
