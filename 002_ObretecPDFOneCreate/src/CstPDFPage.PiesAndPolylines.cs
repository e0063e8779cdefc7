using System;
using System.Drawing;
using System.Text;


namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// A PDF page component abstract class.
	/// </summary>
	public abstract partial class CstPDFPage : PDFNode
	{
		#region PDFPage members

		/// <summary>
		/// Draws a series of line segments, the start and end points defined by coordinates in the
		/// specified array <paramref name="points" />. The specified arrays of x and y coordinates are combined
		/// to produce <paramref name="points" />.
		/// </summary>
		/// <param name="pen">
		/// A <see cref="Pen" /> object that determines the color, dash style and line width of the lines drawn.
		/// </param>
		/// <param name="points">
		/// An array of floating point numbers that represent the points to connect. The x-coordinate value
		/// of points[x] is paired with the y-coordinate value of points[y].
		/// </param>
		public void DrawPolyline(Pen pen, PointF[] points)
		{
			float []y = new float[points.Length];
			int i;

			float []x = new float[points.Length];
			for (i = 0; i < points.Length; i++)
			{
				x[i] = points[i].X;
				y[i] = points[i].Y;
			}
			WritePolyline(x, y, FillBrush, pen, Unit);
		}

        /// <summary>
        /// Draws a series of line segments, the start and end points defined by coordinates in the
        /// array <paramref name="points" />. The specified arrays of x and y coordinates are combined
        /// to produce <paramref name="points" />.
        /// </summary>
        /// <param name="points">
        /// An array of floating point numbers that represent the points to connect. The x-coordinate value
        /// of points[x] is paired with the y-coordinate value of points[y].
        /// </param>
        /// <remarks>
        /// Drawn using the pen that is currently selected in the graphics context.
        /// </remarks>
		public void DrawPolyline(PointF[] points)
		{
			float []y = new float[points.Length];
			int i;
			
			float []x = new float[points.Length];
			for (i = 0; i < points.Length; i++)
			{
				x[i] = points[i].X;
				y[i] = points[i].Y;
			}
			WritePolyline(x, y, FillBrush, StrokePen, Unit);
		}

        /// <summary>
        /// Draws a series of line segments, the start and end points defined by coordinates in the
        /// specified arrays <paramref name="xPoints" /> and <paramref name="yPoints" />. The specified
        /// arrays of x and y coordinates are combined to produce the array of points.
        /// </summary>
        /// <param name="pen">
        /// A <see cref="Pen" /> object that determines the color, dash style and line width of the lines drawn.
        /// </param>
        /// <param name="xPoints">
        /// An array of floating point numbers that represent the x-coordinate of the points to connect.
        /// </param>
        /// <param name="yPoints">
        /// An array of floating point numbers that represent the y-coordinate of the points to connect.
        /// </param>
		public void DrawPolyline(Pen pen, float[] xPoints, float[] yPoints)
		{
			WritePolyline(xPoints, yPoints, FillBrush, pen, Unit);
		}
        
        /// <summary>
        /// DrawPolyline Draws a series of line segments, the start and end points defined by coordinates in the
        /// specified arrays <paramref name="xPoints" /> and <paramref name="yPoints" />. The specified
        /// arrays of x and y coordinates are combined to produce the array of points.
        /// </summary>
        /// <param name="xPoints">
        /// An array of floating point numbers that represent the x-coordinate of the points to connect.
        /// </param>
        /// <param name="yPoints">
        /// An array of floating point numbers that represent the y-coordinate of the points to connect.
        /// </param>
        /// <remarks>
        /// Drawn using the pen that is currently selected in the graphics context.
        /// </remarks>
		public void DrawPolyline(float[] xPoints, float[] yPoints)
		{
			WritePolyline(xPoints, yPoints, FillBrush, StrokePen, Unit);
		}

		internal void WritePolyline(float[] xPoints, float[] yPoints, SolidBrush brush, Pen pen, PDFMeasurementUnit measurementUnit)
		{
			String stream = String.Empty;
			try
			{
				WriteOperatorSetup();
				
				if(xPoints.Length == yPoints.Length)
				{
					float[] Xpos, Ypos;
					int i, NumPts;
					NumPts = xPoints.Length;
					Xpos = new float[NumPts];
					Ypos = new float[NumPts];
					for (i = 0; i < NumPts; i++)
					{
						Xpos[i] = PdfConverter.ConvertToPoints(measurementUnit, xPoints[i]) + OffsetX;
						Ypos[i] = PdfConverter.ConvertYFromUnits(measurementUnit, yPoints[i], PageHeight) + OffsetY;
						if (IsClipped)
						{
							Xpos[i] += MarginLeft;
							Ypos[i] -= BorderTop + BorderLeft;
						}
					}
					WriteTransform();
					BuildDrawCommand(false, true, brush, pen, Style);

					stream = " " + Xpos[0].ToString("0.000", PdfConstants.InvariantCulture) + " " + Ypos[0].ToString("0.000", PdfConstants.InvariantCulture);
					stream = stream + " m";
					ContentStream.Stream.Write(PdfConverter.StringToBytes(stream), 0, stream.Length);
					for (i = 1; i < NumPts; i++)
					{
						stream = " " + Xpos[i].ToString("0.000", PdfConstants.InvariantCulture) + " " + Ypos[i].ToString("0.000", PdfConstants.InvariantCulture) + " l";
						ContentStream.Stream.Write(PdfConverter.StringToBytes(stream), 0, stream.Length);
					}
					stream = StringDecoder.StringDecryptor.Decrypt("", 1896148815);
					ContentStream.Stream.Write(PdfConverter.StringToBytes(stream), 0, stream.Length);
					LastX = Xpos[NumPts-1];
					LastY = Ypos[NumPts-1];
					WriteOperatorPrefix();
				}
				else
					throw new PDFException(PdfConstants.ResourceStore.GetString("Err_C_28"));
			}
			catch (Exception pe)
			{
				throw new PDFException(pe.Message);
			}
		}

        /// <summary>
        /// Draws a pie, the specified rectangle defines a bounding-rectangle.
        /// </summary>
        /// <param name="pen">
        /// A <see cref="Pen" /> object that determines the color, dash style and line width of the pie drawn.
        /// </param>
        /// <param name="x">The x-coordinate of bounding-rectangle.</param>
        /// <param name="y">The y-coordinate of bounding-rectangle.</param>
        /// <param name="width">The width of bounding-rectangle.</param>
        /// <param name="height">The height of bounding-rectangle.</param>
        /// <param name="startAngle">The starting angle of the pie, measured in degrees counterclockwise from the x-axis.</param>
        /// <param name="sweepAngle">The angle measured in degrees counterclockwise from the start angle to the end of the pie.</param>
        /// <param name="isFill">
        /// <c>true</c> to fill the pie drawn using the brush that is currently selected in the graphics context.
        /// <c>false</c> to not fill the pie drawn.
        /// </param>
        /// <param name="isStroke">
        /// <c>true</c> to stroke the pie drawn using the pen that is currently selected in the graphics context.
        /// <c>false</c> to not stroke the pie drawn.
        /// </param>
		public void DrawPie(Pen pen, int x, int y, int width, int height, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{
			WritePie(x, y, width, height, startAngle, sweepAngle, isFill, isStroke, FillBrush, pen, Unit);
		}

        /// <summary>
        /// Draws a pie, the specified rectangle defines a bounding-rectangle.
        /// </summary>
        /// <param name="x">The x-coordinate of bounding-rectangle.</param>
        /// <param name="y">The y-coordinate of bounding-rectangle.</param>
        /// <param name="width">The width of bounding-rectangle.</param>
        /// <param name="height">The height of bounding-rectangle.</param>
        /// <param name="startAngle">The starting angle of the pie, measured in degrees counterclockwise from the x-axis.</param>
        /// <param name="sweepAngle">The angle measured in degrees counterclockwise from the start angle to the end of the pie.</param>
        /// <param name="isFill">
        /// <c>true</c> to fill the pie drawn using the brush that is currently selected in the graphics context.
        /// <c>false</c> to not fill the pie drawn.
        /// </param>
        /// <param name="isStroke">
        /// <c>true</c> to stroke the pie drawn using the pen that is currently selected in the graphics context.
        /// <c>false</c> to not stroke the pie drawn.
        /// </param>
        /// <remarks>
        /// Pie is drawn using the pen that is currently selected in the graphics context.
        /// </remarks>
		public void DrawPie(int x, int y, int width, int height, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{
			WritePie(x, y, width, height, startAngle, sweepAngle, isFill, isStroke, FillBrush, StrokePen, Unit);
		}

        /// <summary>
        /// Draws a pie, the specified rectangle defines a bounding-rectangle.
        /// </summary>
        /// <param name="pen">
        /// A <see cref="Pen" /> object that determines the color, dash style and line width of the pie drawn.
        /// </param>
        /// <param name="x">The x-coordinate of bounding-rectangle.</param>
        /// <param name="y">The y-coordinate of bounding-rectangle.</param>
        /// <param name="width">The width of bounding-rectangle.</param>
        /// <param name="height">The height of bounding-rectangle.</param>
        /// <param name="startAngle">The starting angle of the pie, measured in degrees counterclockwise from the x-axis.</param>
        /// <param name="sweepAngle">The angle measured in degrees counterclockwise from the start angle to the end of the pie.</param>
        /// <param name="isFill">
        /// <c>true</c> to fill the pie drawn using the brush that is currently selected in the graphics context.
        /// <c>false</c> to not fill the pie drawn.
        /// </param>
        /// <param name="isStroke">
        /// <c>true</c> to stroke the pie drawn using the pen that is currently selected in the graphics context.
        /// <c>false</c> to not stroke the pie drawn.
        /// </param>
		public void DrawPie(Pen pen, float x, float y, float width, float height, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{
			WritePie(x, y, width, height, startAngle, sweepAngle, isFill, isStroke, FillBrush, pen, Unit);
		}

        /// <summary>
        /// Draws a pie, the specified rectangle defines a bounding-rectangle.
        /// </summary>
        /// <param name="x">The x-coordinate of bounding-rectangle.</param>
        /// <param name="y">The y-coordinate of bounding-rectangle.</param>
        /// <param name="width">The width of bounding-rectangle.</param>
        /// <param name="height">The height of bounding-rectangle.</param>
        /// <param name="startAngle">The starting angle of the pie, measured in degrees counterclockwise from the x-axis.</param>
        /// <param name="sweepAngle">The angle measured in degrees counterclockwise from the start angle to the end of the pie.</param>
        /// <param name="isFill">
        /// <c>true</c> to fill the pie drawn using the brush that is currently selected in the graphics context.
        /// <c>false</c> to not fill the pie drawn.
        /// </param>
        /// <param name="isStroke">
        /// <c>true</c> to stroke the pie drawn using the pen that is currently selected in the graphics context.
        /// <c>false</c> to not stroke the pie drawn.
        /// </param>
        /// <remarks>
        /// Pie is drawn using the pen that is currently selected in the graphics context.
        /// </remarks>
		public void DrawPie(float x, float y, float width, float height, float startAngle, float sweepAngle, bool isFill, bool isStroke)
		{
			WritePie(x, y, width, height, startAngle, sweepAngle, isFill, isStroke, FillBrush, StrokePen, Unit);
		}

		internal void WritePie(float xpos1, float ypos1, float angWidth, float angHeight, float SAngle, float SweepAngle, bool isFill, bool isStroke, SolidBrush brush, Pen pen, PDFMeasurementUnit measurementUnit)
		{
			StringBuilder strBld=null;
			double centreX, centreY, xCord, yCord, arcWidth, arcHeight, dbSAngle;
			float angle, xMid, yMid;

			try
			{
				WriteOperatorSetup();

				if (IsClipped)
				{
					if (PdfConverter.ConvertToPoints(measurementUnit, xpos1) + MarginLeft > PageWidth - RightMargin)
						{ WriteOperatorPrefix(); return; }
					if (!(PdfConverter.ConvertToPoints(measurementUnit, ypos1) + BorderTop + BorderLeft <= PageHeight - BottomMargin))
						{ WriteOperatorPrefix(); return; }
					xpos1 += MarginLeft / PdfConverter.GetPointsPerUnit(measurementUnit);
					ypos1 += (BorderTop + BorderLeft) / PdfConverter.GetPointsPerUnit(measurementUnit);
					WriteTransform();
				}

				strBld = new StringBuilder();
				centreX = xpos1 + angWidth/(double)2;
				centreY = ypos1 + angHeight/(double)2;
				arcWidth = angWidth /(double)2;
				arcHeight = angHeight/(double)2;
				BuildDrawCommand(isFill, isStroke, brush, pen, Style);

				angle = SAngle + 180f;
				angle = -angle;
				SAngle = -SAngle;
				xCord = centreX - arcWidth * Math.Cos((360f - angle) * (Math.PI / 180));
				yCord = centreY - arcHeight * Math.Sin((360f - angle) * (Math.PI / 180));
				xCord = PdfConverter.ConvertToPoints(measurementUnit, (float)xCord) + OffsetX;
				yCord = PdfConverter.ConvertYFromUnits(measurementUnit, (float)yCord, PageHeight) + OffsetY;
				strBld.Append(" " + xCord.ToString("0.000", PdfConstants.InvariantCulture) + " " + yCord.ToString("0.000", PdfConstants.InvariantCulture));
				strBld.Append(" " + StringDecoder.StringDecryptor.Decrypt("", 1061887841) + " ");

				dbSAngle = SAngle;
				while (SweepAngle > 90f)
				{
					strBld.Append(FormatBezierArc(PdfConverter.ConvertToPoints(measurementUnit, xpos1) + OffsetX, PdfConverter.ConvertYFromUnits(measurementUnit, ypos1, PageHeight) + OffsetY, PdfConverter.ConvertToPoints(measurementUnit, angWidth), PdfConverter.ConvertToPoints(measurementUnit, angHeight), dbSAngle, dbSAngle - 90d));
					SweepAngle -= 90f;
					dbSAngle -= 90d;
				}
				while (SweepAngle < -90f)
				{
					strBld.Append(FormatBezierArc(PdfConverter.ConvertToPoints(measurementUnit, xpos1) + OffsetX, PdfConverter.ConvertYFromUnits(measurementUnit, ypos1, PageHeight) + OffsetY, PdfConverter.ConvertToPoints(measurementUnit, angWidth), PdfConverter.ConvertToPoints(measurementUnit, angHeight), dbSAngle, dbSAngle + 90d));
					SweepAngle += 90f;
					dbSAngle += 90d;
				}
				if (SweepAngle != 0f)
					strBld.Append(FormatBezierArc(PdfConverter.ConvertToPoints(measurementUnit, xpos1) + OffsetX, PdfConverter.ConvertYFromUnits(measurementUnit, ypos1, PageHeight) + OffsetY, PdfConverter.ConvertToPoints(measurementUnit, angWidth), PdfConverter.ConvertToPoints(measurementUnit, angHeight), dbSAngle, dbSAngle - SweepAngle));

				xMid = PdfConverter.ConvertToPoints(measurementUnit, xpos1 + angWidth/2f) + OffsetX;
				yMid = PdfConverter.ConvertYFromUnits(measurementUnit, angHeight/2f + ypos1, PageHeight) + OffsetY;
				strBld.Append(" " + xMid.ToString("0.000", PdfConstants.InvariantCulture));
				strBld.Append(" " + yMid.ToString("0.000", PdfConstants.InvariantCulture));
				strBld.Append(" " + StringDecoder.StringDecryptor.Decrypt("", 1178141323));

				if (isFill && isStroke)
					strBld.Append(" " + StringDecoder.StringDecryptor.Decrypt("", 1954995523));
				else if (isFill)
					strBld.Append(" " + StringDecoder.StringDecryptor.Decrypt("", 270097681));
				else if (isStroke)
					strBld.Append(" " + StringDecoder.StringDecryptor.Decrypt("", 493405504));

				ContentStream.Stream.Write(PdfConverter.StringToBytes(strBld.ToString()), 0, strBld.Length);
				WriteOperatorPrefix();
			}
			catch (Exception pe)
			{
				throw new PDFException(pe.Message);
			}
		}

        /// <summary>
        /// Draws a round rectangle. The (x, y) coordinates specify the upper-left corner of this round rectangle.
		/// The arguments, arcWidth and arcHeight specify the width and height to use for rounding the corners of the rounded rectangle. 
        /// </summary>
		/// <param name="pen">
		/// A <see cref="Pen" /> object that determines the color, dash style and line width of the round rect drawn.
		/// </param>
		/// <param name="x">The x-coordinate of the upper-left corner of the round rectangle.</param>
		/// <param name="y">The y-coordinate of the upper-left corner of the round rectangle.</param>
		/// <param name="width">The width of reound rectangle.</param>
		/// <param name="height">The height of round rectangle.</param>
		/// <param name="arcWidth">The width to use for rounding the corners of the round rectangle.</param>
        /// <param name="arcHeight">The height to use for rounding the corners of the round rectangle.</param>
		/// <param name="isFill">
		/// <c>true</c> to fill the round rectangle drawn using the brush that is currently selected in the graphics context.
		/// <c>false</c> to not fill the round rectangle drawn.
		/// </param>
		/// <param name="isStroke">
		/// <c>true</c> to stroke the round rectangle drawn using the pen that is currently selected in the graphics context.
		/// <c>false</c> to not stroke the round rectangle drawn.
		/// </param>
		public void DrawRoundRect(Pen pen, float x, float y, float width, float height, float arcWidth, float arcHeight, bool isFill, bool isStroke)
		{
			RenderBezierPath(x, y , width , height , arcWidth, arcHeight, isFill, isStroke, FillBrush, pen, Unit);
		}

        /// <summary>
        /// Draws a round rectangle. The (x, y) coordinates specify the upper-left corner of this round rectangle.
        /// The arguments, arcWidth and arcHeight specify the width and height to use for rounding the corners of the rounded rectangle. 
        /// </summary>
        /// <param name="x">The x-coordinate of the upper-left corner of the round rectangle.</param>
        /// <param name="y">The y-coordinate of the upper-left corner of the round rectangle.</param>
        /// <param name="width">The width of reound rectangle.</param>
        /// <param name="height">The height of round rectangle.</param>
        /// <param name="arcWidth">The width to use for rounding the corners of the round rectangle.</param>
        /// <param name="arcHeight">The height to use for rounding the corners of the round rectangle.</param>
        /// <remarks>
        /// Round rectangle is drawn using the pen that is currently selected in the graphics context.
        /// </remarks>
		public void DrawRoundRect(float x, float y, float width, float height, float arcWidth, float arcHeight)
		{
			RenderBezierPath(x, y , width , height , arcWidth, arcHeight, false, true, FillBrush, StrokePen, Unit);
		}

        /// <summary>
        /// Draws a round rectangle. The (x, y) coordinates specify the upper-left corner of this round rectangle.
        /// The arguments, arcWidth and arcHeight specify the width and height to use for rounding the corners of the rounded rectangle. 
        /// </summary>
        /// <param name="pen">
        /// A <see cref="Pen" /> object that determines the color, dash style and line width of the round rect drawn.
        /// </param>
        /// <param name="x">The x-coordinate of the upper-left corner of the round rectangle.</param>
        /// <param name="y">The y-coordinate of the upper-left corner of the round rectangle.</param>
        /// <param name="width">The width of reound rectangle.</param>
        /// <param name="height">The height of round rectangle.</param>
        /// <param name="arcWidth">The width to use for rounding the corners of the round rectangle.</param>
        /// <param name="arcHeight">The height to use for rounding the corners of the round rectangle.</param>
		public void DrawRoundRect(Pen pen, float x, float y, float width, float height, float arcWidth, float arcHeight)
		{
			RenderBezierPath(x, y , width , height , arcWidth, arcHeight, false, true, FillBrush, pen, Unit);
		}

		/// <summary>
		/// Draws a round rectangle. The (x, y) coordinates specify the upper-left corner of this round rectangle.
		/// The arguments, arcWidth and arcHeight specify the width and height to use for rounding the corners of the rounded rectangle. 
		/// </summary>
		/// <param name="x">The x-coordinate of the upper-left corner of the round rectangle.</param>
		/// <param name="y">The y-coordinate of the upper-left corner of the round rectangle.</param>
		/// <param name="width">The width of reound rectangle.</param>
		/// <param name="height">The height of round rectangle.</param>
		/// <param name="arcWidth">The width to use for rounding the corners of the round rectangle.</param>
		/// <param name="arcHeight">The height to use for rounding the corners of the round rectangle.</param>
		/// <param name="isFill">
		/// <c>true</c> to fill the round rectangle drawn using the brush that is currently selected in the graphics context.
		/// <c>false</c> to not fill the round rectangle drawn.
		/// </param>
		/// <param name="isStroke">
		/// <c>true</c> to stroke the round rectangle drawn using the pen that is currently selected in the graphics context.
		/// <c>false</c> to not stroke the round rectangle drawn.
		/// </param>
		/// <remarks>
		/// Round rectangle is drawn using the pen that is currently selected in the graphics context.
		/// </remarks>
        public void DrawRoundRect(float x, float y, float width, float height, float arcWidth, float arcHeight, bool isFill, bool isStroke)
		{
			RenderBezierPath(x, y , width , height , arcWidth, arcHeight, isFill, isStroke, FillBrush, StrokePen, Unit);
		}

		#endregion PDFPage members
	}

}
