using System;
using System.IO;
using System.Drawing;
using System.ComponentModel;

namespace Obretec.PDFOneCreate 
{
	/// <summary> 
	/// This is the base class from which all other PDFDoc classes derive from.
	/// It represents a PDF document.
	/// </summary>
	public abstract partial class CstPDFDoc : Component
	{
		#region Text Methods

		/// <summary>
		/// This method writes text to a PDF file within given rectangle
		/// </summary>
		/// <param name="str">The text to write to the pdf file</param>
		/// <param name="rectangleF">The Rectangle that marks the area to write the text</param>
		public void WriteText(string str, RectangleF rectangleF)
		{
			if(!security.allowModifyDoc)
				throw new PDFException(PDFExceptionMsg.SecurityViolationException);
 
			PDFPage tempPage;
			PDFTextFormatter formatter;
			this.CheckPageCount();			
			if(str == null || str.Length == 0 || str.IndexOf("\n") == -1)
			{
				tempPage = pageTree.GetPage(currentPageNo);
				formatter = new PDFTextFormatter();
				rectangleF = tempPage.ToPageRectangleInUnit(rectangleF, this.measurementUnit);
				tempPage.DrawText(str, rectangleF, this.Font, formatter, this.measurementUnit, this.pen, this.brush);
			}
		}

		/// <summary>
		/// This method writes text to a PDF file within given rectangle,alignment
		/// </summary>
		/// <param name="str">The text to write to the pdf file</param>
		/// <param name="rectangleF">The Rectangle that marks the area to write the text</param>
		/// <param name="alignment">The alignment of the text</param>
		public void WriteText(string str, RectangleF rectangleF, PDFAlignment alignment)
		{
			if(!security.allowModifyDoc)
				throw new PDFException(PDFExceptionMsg.SecurityViolationException);
 
			PDFPage tempPage;
			PDFTextFormatter formatter;
			this.CheckPageCount();

			tempPage = pageTree.GetPage(currentPageNo);
			formatter = new PDFTextFormatter();
			formatter.Alignment = alignment; 					

			if(str == null || str.Length == 0 || str.IndexOf("\n") == -1)
			{
				rectangleF = tempPage.ToPageRectangleInUnit(rectangleF, this.measurementUnit);
				tempPage.DrawText(str, rectangleF, this.Font, formatter, this.measurementUnit, this.pen, this.brush);
			}
		}

		/// <summary>
		/// This method writes text to a PDF file within given rectangle
		/// </summary>
		/// <param name="str">text to write to the pdf file</param>
		/// <param name="font">font of the text in the pdf file</param>
		/// <param name="rectangle">the rectangle where the text is to be written</param>
		/// <param name="firstLinePosition">the position of the first line</param>
		public void WriteText(string str, PDFFont font, Rectangle rectangle, float firstLinePosition)
		{
			if(!security.allowModifyDoc)
				throw new PDFException(PDFExceptionMsg.SecurityViolationException);
  
			PDFPage tempPage;
			PDFTextFormatter formatter;
			this.CheckPageCount();
			
			tempPage = pageTree.GetPage(currentPageNo);			
			formatter = new PDFTextFormatter();							
			formatter.FirstLinePosition = firstLinePosition;
			if(str == null || str.Length == 0 || str.IndexOf("\n") == -1)
			{
				tempPage.DrawText(str, tempPage.ToPageRectangleInUnit(rectangle, this.measurementUnit), font, formatter, this.measurementUnit, this.pen, this.brush);
			}
		}

		/// <summary>
		/// Method to write the text string on the page with current settings.
		/// (the string is written at the point where the cursor was left before last WriteText operation)
		/// </summary>
		/// <param name="str">The text to write to the pdf file</param>
		public void WriteText(string str)
		{
			if(!security.allowModifyDoc)
				throw new PDFException(PDFExceptionMsg.SecurityViolationException);
 
			CheckPageCount();
			PDFPage tempPage;																													   
			RectangleF rectangleF;
			
			tempPage = pageTree.GetPage(currentPageNo);					
			rectangleF = new RectangleF(0,PdfConverter.ConvertFromPoints(this.measurementUnit, (float)tempPage.CursorPosY), PdfConverter.ConvertFromPoints(this.measurementUnit, tempPage.PageWidth), PdfConverter.ConvertFromPoints(this.measurementUnit, (tempPage.PageHeight - (float)tempPage.CursorPosY)));
			//for first line start from pointposx
			tempPage.Formatter.FirstLinePosition = PdfConverter.ConvertFromPoints(this.measurementUnit, (float)tempPage.CursorPosX);
			
			tempPage.start = true;
			rectangleF = tempPage.ToPageRectangleInUnit(rectangleF, this.measurementUnit);
			tempPage.DrawText(str, rectangleF, this.Font, tempPage.Formatter, this.measurementUnit, this.pen, this.brush);
			tempPage.start = false;
		}

		/// <summary>
		/// Method to write the text string with the specified font
		/// </summary>
		/// <param name="str">The text to write to the pdf file</param>
		/// <param name="font">the font for the text</param>
		public void WriteText(string str, PDFFont font)
		{
			if(!security.allowModifyDoc)
				throw new PDFException(PDFExceptionMsg.SecurityViolationException);

			PDFPage tempPage;
			RectangleF rectangleF;
			this.CheckPageCount();
			
			tempPage = pageTree.GetPage(currentPageNo);			
			rectangleF = new RectangleF(0,PdfConverter.ConvertFromPoints(this.measurementUnit, (float)tempPage.CursorPosY), PdfConverter.ConvertFromPoints(this.measurementUnit, tempPage.PageWidth), PdfConverter.ConvertFromPoints(this.measurementUnit, (tempPage.PageHeight - (float)tempPage.CursorPosY)));
			
			tempPage.start = true;
			//for first line start from pointposx
			tempPage.Formatter.FirstLinePosition = PdfConverter.ConvertFromPoints(this.measurementUnit, (float)tempPage.CursorPosX);
			
			tempPage.start = true;				 
			rectangleF = tempPage.ToPageRectangleInUnit(rectangleF, this.measurementUnit);
			tempPage.DrawText(str, rectangleF, font, tempPage.Formatter, this.measurementUnit, this.pen, this.brush);
			tempPage.start = false;
			tempPage.start = false;
		}

		/// <summary>
		/// Method used to draw a stored text object on its page
		/// </summary>
		/// <param name="textObj">The text object to draw</param>
		internal void WriteText(TextDrawState textObj)
		{
			if(!security.allowModifyDoc)
				throw new PDFException(PDFExceptionMsg.SecurityViolationException);
		
			if(textObj.Page != null)
			{
				PDFPage tempPage = textObj.Page;
				textObj.Bounds = tempPage.ToPageRectangleInUnit(textObj.Bounds, textObj.Unit);
				tempPage.DrawFormattedText(textObj.Text, textObj.Bounds, textObj.Font, textObj.Formatter, textObj.Unit, textObj.OutlinePen, textObj.FillBrush, textObj.LineSpacing, tempPage.ContentStream.Stream);
			}
		}	
		#endregion

		#region Image Overloaded Methods
		/// <summary>
		/// This method writes image to a PDF file
		/// </summary>
		/// <param name="image">Image file path (jpg, png, bmp or ico)</param>
		/// <param name="x">Starting point x coordinate</param>
		/// <param name="y">Starting point y coordinate</param>
		public void DrawImage(string image, float x, float y)
		{
			this.CheckPageCount();

			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.DrawImage(image, x, y);
		}

		/// <summary>
		/// This method writes image to a PDF file
		/// </summary>
		/// <param name="image">Image object</param>
		/// <param name="x">Starting point x coordinate</param>
		/// <param name="y">Starting point y coordinate</param>
		public void DrawImage(Bitmap image, float x, float y)
		{
			this.CheckPageCount();

			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.DrawImage(image, x, y);
		}

		/// <summary>
		/// This method writes image to a PDF file with given rectangle
		/// </summary>
		/// <param name="image">Image file path (jpg, png, bmp or ico)</param>
		/// <param name="rectangle">The given rectangle</param>
		public void DrawImage(string image, Rectangle rectangle)
		{
			this.CheckPageCount();
			RectangleF rectangleF = new RectangleF(rectangle.X, rectangle.Y, rectangle.Width, rectangle.Height);
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
	
			rectangleF = tempPage.ToPageRectangleInUnit(rectangleF, this.measurementUnit);
			
			if((rectangleF.Width != 0) && (rectangleF.Height != 0))
				tempPage.WriteContent(image, rectangleF, false, new RectangleF(), Rotation.Degrees90, this.measurementUnit, 0.0f, true, false, tempPage.ContentStream.Stream);
		}
 
		/// <summary>
		/// This method writes image to a PDF file with given rectangle
		/// </summary>
		/// <param name="image">Image file object</param>
		/// <param name="rectangle">The given rectangle</param>
		public void DrawImage(Bitmap image, Rectangle rectangle)
		{
			this.CheckPageCount();
			RectangleF rectangleF = new RectangleF(rectangle.X, rectangle.Y, rectangle.Width, rectangle.Height);
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			
			rectangleF = tempPage.ToPageRectangleInUnit(rectangleF, this.measurementUnit);
			
			if((rectangleF.Width != 0) && (rectangleF.Height != 0))
				tempPage.WriteBitmapContent(image, rectangleF, false, new RectangleF(), Rotation.Degrees90, this.measurementUnit, 0.0f, true, false, tempPage.ContentStream.Stream);
		}
 
		/// <summary>
		/// This method writes image to a PDF file within given rectangle
		/// </summary>
		/// <param name="image">Image file path (jpg, png, bmp or ico)</param>
		/// <param name="rectangleF">The RectangleF that marks the area to write the image</param>
		public void DrawImage(string image, RectangleF rectangleF)
		{
			this.CheckPageCount();
			
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			rectangleF = tempPage.ToPageRectangleInUnit(rectangleF, this.measurementUnit);

			if(rectangleF.Height != 0 && rectangleF.Width != 0)
				tempPage.WriteContent(image, rectangleF, false, new RectangleF(), Rotation.Degrees90, this.measurementUnit, 0.0f, true, false, tempPage.ContentStream.Stream);
		}

		/// <summary>
		/// This method writes image to a PDF file within given rectangle
		/// </summary>
		/// <param name="image">Image object</param>
		/// <param name="rectangleF">The RectangleF that marks the area to write the image</param>
		public void DrawImage(Bitmap image, RectangleF rectangleF)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);

			rectangleF = tempPage.ToPageRectangleInUnit(rectangleF, this.measurementUnit);

			if((rectangleF.Height != 0) && (rectangleF.Width != 0))
				tempPage.WriteBitmapContent(image, rectangleF, false, new RectangleF(), Rotation.Degrees90, this.measurementUnit, 0.0f, true, false, tempPage.ContentStream.Stream);
		}
 
		/// <summary>
		/// This method writes image to a PDF file within given rectangle
		/// </summary>
		/// <param name="image">Image file path (jpg, png, bmp or ico)</param>
		/// <param name="rect">The Rectangle that marks the area to write the image</param>
		/// <param name="measurementUnit">Measurement unit of the canvas you would be drawing</param>
		public void DrawImage(string image, Rectangle rect, PDFMeasurementUnit measurementUnit)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			RectangleF rectF = tempPage.ToPageRectangleInUnit((RectangleF)rect, measurementUnit);
			
			if((rectF.Height != 0) && (rectF.Width != 0))
				tempPage.WriteContent(image, rectF, false, new RectangleF(), Rotation.Degrees90, measurementUnit, 0.0f, true, false, tempPage.ContentStream.Stream);
		}
		
		/// <summary>
		/// This method writes image to a PDF file within given rectangle
		/// </summary>
		/// <param name="image">Image file object</param>
		/// <param name="rect">The Rectangle that marks the area to write the image</param>
		/// <param name="measurementUnit">Measurement unit of the canvas you would be drawing</param>
		public void DrawImage(Bitmap image, Rectangle rect, PDFMeasurementUnit measurementUnit)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			RectangleF rectF = tempPage.ToPageRectangleInUnit((RectangleF)rect, measurementUnit);

			if(rectF.Height != 0 && rectF.Width != 0)
			{
				tempPage.WriteBitmapContent(image, rectF, false, new RectangleF(), Rotation.Degrees90, measurementUnit, 0.0f, true, false, tempPage.ContentStream.Stream);
			}
		}
		#endregion

		#region Drawing Methods
		/// <summary> 
		/// Method to draw a line
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="startx">X-coordinate of starting point</param>
		/// <param name="starty">Y-coordinate of starting point</param>
		/// <param name="endx">X-coordinate of ending point</param>
		/// <param name="endy">Y-coordinate of ending point</param>
		public void DrawLine(System.Drawing.Pen pen, float startx, float starty, float endx, float endy)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteLineSegment(startx, starty, endx, endy, pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a line
		/// </summary>
		/// <param name="startx">X-coordinate of starting point</param>
		/// <param name="starty">Y-coordinate of starting point</param>
		/// <param name="endx">X-coordinate of ending point</param>
		/// <param name="endy">Y-coordinate of ending point</param>
		public void DrawLine(float startx, float starty, float endx, float endy)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteLineSegment(startx, starty, endx, endy, this.pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a line
		/// </summary>
		/// <param name="startP">Start point of the line</param>
		/// <param name="endP">End point of the line</param>
		public void DrawLine(PointF startP, PointF endP)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteLineSegment(startP.X, startP.Y, endP.X, endP.Y, this.pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a line
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="startP">Start point of the line</param>
		/// <param name="endP">End point of the line</param>
		public void DrawLine(Pen pen, PointF startP, PointF endP)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteLineSegment(startP.X, startP.Y, endP.X, endP.Y, pen, this.measurementUnit);
		}		

		/// <summary> 
		/// Method to draw a rectangle
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="x">X-coordinate of starting point</param>
		/// <param name="y">Y-coordinate of starting point</param>
		/// <param name="width">Width of the rectangle</param>
		/// <param name="height">Height of the rectangle</param>
		/// <param name="isFill">True to fill the rectangle with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the rectangle</param>
		/// <overloads>
		/// <summary>
		/// Method to draw a rectangle
		/// </summary>
		/// </overloads>		
		public void DrawRectangle(Pen pen, float x, float y, float width, float height, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteRectangle(x, y, width, height, isFill, isStroke, this.brush, pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a rectangle
		/// </summary>
		/// <param name="x">X-coordinate of starting point</param>
		/// <param name="y">Y-coordinate of starting point</param>
		/// <param name="width">Width of the rectangle</param>
		/// <param name="height">Height of the rectangle</param>
		/// <param name="isFill">True to fill the rectangle with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the rectangle</param>
		public void DrawRectangle(float x, float y, float width, float height, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteRectangle(x, y, width, height, isFill, isStroke, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a rectangle
		/// </summary>
		/// <param name="x">X-coordinate of starting point</param>
		/// <param name="y">Y-coordinate of starting point</param>
		/// <param name="width">Width of the rectangle</param>
		/// <param name="height">Height of the rectangle</param>
		public void DrawRectangle(float x, float y, float width, float height)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteRectangle(x, y, width, height, false, true, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a rectangle
		/// </summary>
		/// <param name="rect">The rectangle to draw</param>
		/// <param name="isFill">True to fill the rectangle with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the rectangle</param>
		public void DrawRectangle(RectangleF rect, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteRectangle(rect.X, rect.Y, rect.Width, rect.Height, isFill, isStroke, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a rectangle
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="rect">The rectangle to draw</param>
		/// <param name="isFill">True to fill the rectangle with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the rectangle</param>
		public void DrawRectangle(Pen pen, RectangleF rect, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteRectangle(rect.X, rect.Y, rect.Width, rect.Height, isFill, isStroke, this.brush, pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw an ellipse
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="rect">The rectangle to draw the inscribed elipse</param>
		/// <param name="isFill">True to fill the ellipse with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the ellipse</param>
		public void DrawEllipse(Pen pen, Rectangle rect, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.DrawEllipseBounds(rect.X, rect.Y, rect.X+rect.Width, rect.Y+rect.Height, isFill, isStroke, this.brush, pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw an ellipse
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="rect">The rectangle to draw the inscribed elipse</param>
		/// <param name="isFill">True to fill the ellipse with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the ellipse</param> 
		public void DrawEllipse(Pen pen, RectangleF rect, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.DrawEllipseBounds(rect.X, rect.Y, rect.X + rect.Width, rect.Y + rect.Height, isFill, isStroke,this.brush, pen, this.measurementUnit);
		}  

		/// <summary>
		/// Method to draw ellipse
		/// </summary>
		/// <param name="x">X-coordinate of starting point</param>
		/// <param name="y">Y-coordinate of starting point</param>
		/// <param name="width">Width of ellipse</param>
		/// <param name="height">Height of ellipse</param>
		/// <param name="isFill">True to fill the ellipse with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the ellipse</param>
		public void DrawEllipse(float x, float y, float width, float height, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.DrawEllipseBounds(x, y, x + width, y + height, isFill, isStroke, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary>
		/// Method to draw ellipse
		/// </summary>
		/// <param name="x">X-coordinate of starting point</param>
		/// <param name="y">Y-coordinate of starting point</param>
		/// <param name="width">Width of ellipse</param>
		/// <param name="height">Height of ellipes</param>
		/// <param name="isFill">True to fill the ellipse with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the ellipse</param>
		public void DrawEllipse(int x, int y, int width, int height, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.DrawEllipseBounds(x, y, x + width, y + height, isFill, isStroke, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a polygon
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="points">Array of points defining the polygon to be drawn</param>
		/// <param name="isFill">True to fill the polygon with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the polygon</param>
		public void DrawPolygon(Pen pen, PointF[] points, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			float[] xPoints = new float[points.Length];
			float[] yPoints = new float[points.Length];
			for(int i = 0; i < points.Length; i++)
			{
				xPoints[i] = points[i].X;
				yPoints[i] = points[i].Y;
			}
			tempPage.WritePath(xPoints, yPoints, isFill, isStroke, this.brush, pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a polygon
		/// </summary>
		/// <param name="points">Array of points defining the polygon to be drawn</param>
		/// <param name="isFill">True to fill the polygon with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the polygon</param>
		public void DrawPolygon(PointF[] points, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = this.pageTree.GetPage(this.currentPageNo);
			float[] xPoints = new float[points.Length];
			float[] yPoints = new float[points.Length];
			for(int i = 0; i < points.Length; i++)
			{
				xPoints[i] = points[i].X;
				yPoints[i] = points[i].Y;
			}
			tempPage.WritePath(xPoints, yPoints, isFill, isStroke, this.brush, this.pen,this.measurementUnit);
		}		

		/// <summary> 
		/// Method to draw a polygon
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="xPoints">Array of X-coordinates of points defining the polygon</param>
		/// <param name="yPoints">Array of Y-coordinates of points defining the polygon</param>
		/// <param name="isFill">True to fill the polygon with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the polygon</param>
		public void DrawPolygon(Pen pen, float[] xPoints, float[] yPoints, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WritePath(xPoints, yPoints, isFill, isStroke, this.brush, pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a polygon
		/// </summary>
		/// <param name="xPoints">Array of X-coordinates of points defining the polygon</param>
		/// <param name="yPoints">Array of Y-coordinates of points defining the polygon</param>
		/// <param name="isFill">True to fill the polygon with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the polygon</param>
		public void DrawPolygon(float[] xPoints, float[] yPoints, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WritePath(xPoints, yPoints, isFill, isStroke, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary>
		/// Method to draw a square
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="x">X-coordinate of starting point of square</param>
		/// <param name="y">Y-coordinate of starting point of square</param>
		/// <param name="length">Length of a side of square</param>
		/// <param name="isFill">True to fill the square with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the square</param>
		public void DrawSquare(Pen pen, float x, float y, float length, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteRectangle(x, y, length, length, isFill, isStroke, this.brush, pen, this.measurementUnit);
		}

		/// <summary>
		/// Method to draw a square
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="x">X-coordinate of starting point of square</param>
		/// <param name="y">Y-coordinate of starting point of square</param>
		/// <param name="length">Length of a side of square</param>
		public void DrawSquare(Pen pen, float x, float y, float length)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteRectangle(x, y, length, length, false, true, this.brush, pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a polyline
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="xPoints">Array of X-coordinates of points defining the polyline</param>
		/// <param name="yPoints">Array of Y-coordinates of points defining the polyline</param>
		public void DrawPolyline(Pen pen, float[] xPoints, float[] yPoints)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WritePolyline(xPoints, yPoints, this.brush,pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a polyline
		/// </summary>
		/// <param name="xPoints">Array of X-coordinates of points defining the polyline</param>
		/// <param name="yPoints">Array of Y-coordinates of points defining the polyline</param>
		public void DrawPolyline(float[] xPoints, float[] yPoints)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WritePolyline(xPoints, yPoints, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a polyline
		/// </summary>
		/// <param name="points">Array of points defining the polyline to be drawn</param>
		public void DrawPolyline(PointF[] points)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			float[] xPoints = new float[points.Length];
			float[] yPoints = new float[points.Length];
			for(int i = 0; i < points.Length; i++)
			{
				xPoints[i] = points[i].X;
				yPoints[i] = points[i].Y;
			}
			tempPage.WritePolyline(xPoints, yPoints, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw a polyline
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="points">Array of points defining the polyline to be drawn</param>
		public void DrawPolyline(Pen pen, PointF[] points)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			float[] xPoints = new float[points.Length];
			float[] yPoints = new float[points.Length];
			for(int i = 0; i < points.Length; i++)
			{
				xPoints[i] = points[i].X;
				yPoints[i] = points[i].Y;
			}
			tempPage.WritePolyline(xPoints, yPoints, this.brush, pen, this.measurementUnit);
		}

		/// <summary>
		/// Method to draw a round rectangle
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="x">X-coordinate of starting point</param>
		/// <param name="y">Y-coordinate of starting point</param>
		/// <param name="width">Width of rounded rectangle</param>
		/// <param name="height">Height of rounded rectangle</param>
		/// <param name="arcWidth">Width of circular arc forming the rounded corners of rounded rectangle</param>
		/// <param name="arcHeight">Height of circular arc forming the rounded corners of rounded rectangle</param>
		/// <param name="isFill">True to fill the round rectangle with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the round rectangle</param>
		public void DrawRoundRect(Pen pen, float x, float y, float width, float height, float arcWidth, float arcHeight, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.RenderBezierPath(x, y, width, height, arcWidth, arcHeight, isFill, isStroke, this.brush, pen, this.measurementUnit);
		}

		/// <summary>
		/// Method to draw a round rectangle
		/// </summary>
		/// <param name="x">X-coordinate of starting point</param>
		/// <param name="y">Y-coordinate of starting point</param>
		/// <param name="width">Width of rounded rectangle</param>
		/// <param name="height">Height of rounded rectangle</param>
		/// <param name="arcWidth">Width of circular arc forming the rounded corners of rounded rectangle</param>
		/// <param name="arcHeight">Height of circular arc forming the rounded corners of rounded rectangle</param>
		public void DrawRoundRect(float x, float y, float width, float height, float arcWidth, float arcHeight)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.RenderBezierPath(x, y, width, height, arcWidth, arcHeight, true, true, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary>
		/// Method to draw a round rectangle
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="x">X-coordinate of starting point</param>
		/// <param name="y">Y-coordinate of starting point</param>
		/// <param name="width">Width of rounded rectangle</param>
		/// <param name="height">Height of rounded rectangle</param>
		/// <param name="arcWidth">Width of circular arc forming the rounded corners of rounded rectangle</param>
		/// <param name="arcHeight">Height of circular arc forming the rounded corners of rounded rectangle</param>
		public void DrawRoundRect(Pen pen, float x, float y, float width, float height, float arcWidth, float arcHeight)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.RenderBezierPath(x, y, width, height, arcWidth, arcHeight, true, true,this.brush, pen, this.measurementUnit);
		}

		/// <summary>
		/// Method to draw a round rectangle
		/// </summary>
		/// <param name="x">X-coordinate of starting point</param>
		/// <param name="y">Y-coordinate of starting point</param>
		/// <param name="width">Width of rounded rectangle</param>
		/// <param name="height">Height of rounded rectangle</param>
		/// <param name="arcWidth">Width of circular arc forming the rounded corners of rounded rectangle</param>
		/// <param name="arcHeight">Height of circular arc forming the rounded corners of rounded rectangle</param>
		/// <param name="isFill">True to fill the round rectangle with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the round rectangle</param>
		public void DrawRoundRect(float x, float y, float width, float height, float arcWidth, float arcHeight, bool isFill, bool isStroke)
		{
			PDFPage tempPage;
			this.CheckPageCount();
			tempPage = pageTree.GetPage(currentPageNo);
			tempPage.RenderBezierPath(x, y, width, height, arcWidth, arcHeight, isFill, isStroke, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw arc within given rectangle coordinates
		/// </summary>
		/// <param name="x">x-coordinate of the rectangle within which arc is drawn</param>
		/// <param name="y">y-coordinate of the rectangle within which arc is drawn</param>
		/// <param name="width">width of the rectangle within which arc is drawn</param>
		/// <param name="height">height of the rectangle within which arc is drawn</param>
		/// <param name="startAngle">starting angle of the arc</param>
		/// <param name="sweepAngle">sweeping angle of the arc</param>
		/// <overloads>
		/// <summary>
		/// Method to draw arc
		/// </summary>
		/// </overloads>
		public void DrawArc(float x, float y, float width, float height, float startAngle, float sweepAngle)
		{
			PDFPage tempPage;
			RectangleF rect;

			this.CheckPageCount();
			tempPage = pageTree.GetPage(currentPageNo);
			rect = new RectangleF(x, y, width, height);
			tempPage.WriteArcPath(rect, startAngle, sweepAngle, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw arc within given rectangle coordinates
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="rect">Rectangle within which arc is drawn</param>
		/// <param name="startAngle">starting angle of the arc</param>
		/// <param name="sweepAngle">sweeping angle of the arc</param>
		public void DrawArc(Pen pen, Rectangle rect, float startAngle, float sweepAngle)
		{
			Pen tempPen;
			RectangleF rectF;
			PDFPage tempPage;
			this.CheckPageCount();
			tempPage = pageTree.GetPage(currentPageNo);
			tempPen = (Pen)tempPage.Pen.Clone();
			tempPage.Pen = pen;
			rectF = new RectangleF(rect.X, rect.Y, rect.Width, rect.Height);
			tempPage.WriteArcPath(rectF, startAngle, sweepAngle, this.brush, pen, this.measurementUnit);
			tempPage.Pen = (Pen)tempPen.Clone();
		}

		/// <summary> 
		/// Method to draw arc within given (Rectangle) coordinates
		/// </summary>
		/// <param name="x">x-coordinate of the rectangle within which arc is drawn</param>
		/// <param name="y">y-coordinate of the rectangle within which arc is drawn</param>
		/// <param name="width">width of the rectangle within which arc is drawn</param>
		/// <param name="height">height of the rectangle within which arc is drawn</param>
		/// <param name="startAngle">starting angle of the arc</param>
		/// <param name="sweepAngle">sweeping angle of the arc</param>
		public void DrawArc(int x, int y, int width, int height, float startAngle, float sweepAngle)
		{
			PDFPage tempPage;
			RectangleF rectF;
			this.CheckPageCount();	
			tempPage = pageTree.GetPage(currentPageNo);
			rectF = new RectangleF(x, y, width, height);
			tempPage.WriteArcPath(rectF, startAngle, sweepAngle, this.brush, this.pen, this.measurementUnit);
		}

		/// <summary> 
		/// Method to draw arc within given rectangle coordinates
		/// </summary>
		/// <param name="pen">Pen with specified properties</param>
		/// <param name="rect">Rectangle within which arc is drawn</param>
		/// <param name="startAngle">starting angle of the arc</param>
		/// <param name="sweepAngle">sweeping angle of the arc</param>
		public void DrawArc(Pen pen, RectangleF rect, float startAngle, float sweepAngle)
		{
			PDFPage tempPage;

			this.CheckPageCount();
			tempPage = pageTree.GetPage(currentPageNo);
			tempPage.WriteArcPath(rect, startAngle, sweepAngle, this.brush, pen, this.measurementUnit);
		}

		/// <summary>
		/// Method to draw a circle
		/// </summary>
		/// <param name="x">X-coordinate of center of the circle</param>
		/// <param name="y">Y-coordinate of center of the circle</param>
		/// <param name="radius">Radius of the circle</param>
		/// <param name="isFill">True to fill the circle with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the circle</param>
		public void DrawCircle(float x, float y, float radius, bool isFill, bool isStroke)
		{
			PDFPage tempPage;
			this.CheckPageCount();
			tempPage = pageTree.GetPage(currentPageNo);
			tempPage.DrawEllipseBounds(x - radius, y - radius, x + radius, y + radius, isFill, isStroke,this.brush, pen, this.measurementUnit);
		}

		/// <summary>
		/// Method to draw a circle
		/// </summary>
		/// <param name="x">X-coordinate of center of the circle</param>
		/// <param name="y">Y-coordinate of center of the circle</param>
		/// <param name="radius">Radius of the circle</param>
		/// <param name="isFill">True to fill the circle with opaque color</param>
		/// <param name="isStroke">True to draw the outline boundary of the circle</param>
		public void DrawCircle(int x, int y, float radius, bool isFill, bool isStroke)
		{
			this.CheckPageCount();
			PDFPage tempPage = pageTree.GetPage(currentPageNo);
			tempPage.DrawEllipseBounds(x - radius, y - radius, x + radius, y + radius, isFill, isStroke,this.brush, pen, this.measurementUnit);
		}
		#endregion		
	}
}
