/*
 * Writes rectangle, ellipse and polygon paths for a page into its content stream as text
 * operators. Each drawing worker calls WriteOperatorSetup first and WriteOperatorPrefix last. In
 * between, BuildDrawCommand applies the brush, pen and style, and then the path numbers and a
 * paint operator are written. The public overloads turn their arguments into edge values or
 * parallel coordinate arrays and pass the page's FillBrush and Unit to the internal workers.
 * Coordinates arrive in the measurement unit, and OffsetX and OffsetY are added only after
 * conversion to points.
 */
using System;
using System.Drawing;
using System.Drawing.Design;
using System.Text;
using DevelopDotNet.Compression;
using System.Windows.Forms;

namespace Obretec.PDFOneCreate
{
    /// <summary>
    /// Provides properties and methods that represent a page within a PDF file.
    /// </summary>
    abstract public partial class CstPDFPage : PDFNode
    {
        /// <summary>
        /// Writes one rectangle path and its paint operator. x and y give the top-left corner in
        /// mUnit, and x, y, width and height are reassigned to point values before they are
        /// written.
        /// </summary>
        internal void WriteRectangle(float x, float y, float width, float height, bool isFill, bool isStroke, SolidBrush currentBrush, Pen currentPen, PDFMeasurementUnit mUnit)
        {
            string strRect = "";
            try
            {
                WriteOperatorSetup();

                // With clipping on, the shape is dropped if its left edge, or its top edge shifted
                // by BorderTop plus BorderLeft, lies past the right or bottom margin. Only the
                // starting corner is tested, so a shape that starts inside the margins but extends
                // past them is still written.
                if (IsClipped)
                {
                    // check that rectangle is valid
                    if (!(PdfConverter.ConvertToPoints(mUnit, x) + MarginLeft <= PageWidth - RightMargin))
                        { WriteOperatorPrefix(); return; }
                    if (!(PdfConverter.ConvertToPoints(mUnit, y) + BorderTop + BorderLeft <= PageHeight - BottomMargin))
                        { WriteOperatorPrefix(); return; }
                }

                // Conversion happens before the margin shift, so MarginLeft and the border values
                // are applied in points here, unlike DrawEllipseBounds, which shifts in units.
                x = PdfConverter.ConvertToPoints(mUnit, x) + OffsetX;
                y = PdfConverter.ConvertYFromUnits(mUnit, y, PageHeight) + OffsetY;
                width = PdfConverter.ConvertToPoints(mUnit, width);
                height = PdfConverter.ConvertToPoints(mUnit, height);

                if (IsClipped)
                {
                    x += MarginLeft;
                    // The border shift is subtracted from y after conversion, while the clip test
                    // above added it before conversion.
                    y -= BorderTop + BorderLeft;
                    WriteTransform();
                }

                // Brush, pen and style are written before the path numbers so they are in force
                // when the paint operator below runs.
                BuildDrawCommand(isFill, isStroke, currentBrush, currentPen, Style);

                // InvariantCulture keeps a period as the decimal separator whatever the thread
                // culture. Height is negated so the rectangle spans downward from y: with y at 700
                // and height 50 points it covers 650 to 700.
                strRect = new StringBuilder(" ")
                    .Append(x.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("chidngpdpfgemfnejfefgflf", 1540634690)), PdfConstants.InvariantCulture))
                    .Append(' ')
                    .Append(y.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("diihohphahgingnikgejhglj", 1074034771)), PdfConstants.InvariantCulture))
                    .Append(' ')
                    .Append(width.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("mgmihgdjjfkjgfbkdfikafpk", 37129276)), PdfConstants.InvariantCulture))
                    .Append(' ')
                    .Append((-height).ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("bdlkmcclobjllbamibhmfbom", 998157057)), PdfConstants.InvariantCulture))
                    .Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("ikkdhpbehoie", 869284488)))
                    .ToString();
                ContentStream.Stream.Write(PdfConverter.StringToBytes(strRect), 0, strRect.Length);

                // At most one paint operator is chosen: fill and stroke, fill only, or stroke
                // only. With both flags false the path is written but nothing paints it.
                if (isFill && isStroke)
                {
                    strRect = new StringBuilder(" ").Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("kbmd", 37043160))).ToString();
                    ContentStream.Stream.Write(PdfConverter.StringToBytes(strRect), 0, strRect.Length);
                }
                else if (isFill)
                {
                    strRect = new StringBuilder(" ").Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("ajdd", 1308308266))).ToString();
                    ContentStream.Stream.Write(PdfConverter.StringToBytes(strRect), 0, strRect.Length);
                }
                else if (isStroke)
                {
                    strRect = new StringBuilder(" ").Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("ajok", 841657917))).ToString();
                    ContentStream.Stream.Write(PdfConverter.StringToBytes(strRect), 0, strRect.Length);
                }

                WriteOperatorPrefix();
            }
            catch (Exception exp)
            {
                // Any failure surfaces as a PDFException that carries only the original message.
                throw new PDFException(exp.Message);
            }
        }

        /// <summary>
        /// A location and size become edge coordinates, so X 10 with Width 40 gives left 10 and
        /// right 50. The pen argument is used for the stroke, while the fill always comes from
        /// FillBrush.
        /// </summary>
        public void DrawEllipse(Pen pen, Rectangle rect, bool isFill, bool isStroke)
        {
            DrawEllipseBounds(rect.X, rect.Y, rect.X + rect.Width, rect.Y + rect.Height, isFill, isStroke, FillBrush, pen, Unit);
        }
        
        public void DrawEllipse(Pen pen, RectangleF rect, bool isFill, bool isStroke)
        {
            DrawEllipseBounds(rect.X, rect.Y, rect.X + rect.Width, rect.Y + rect.Height, isFill, isStroke, FillBrush, pen, Unit);
        }
        
        /// <summary>
        /// Same conversion as the other overloads, but the stroke uses the page's StrokePen.
        /// </summary>
        public void DrawEllipse(int x, int y, int width, int height, bool isFill, bool isStroke)
        {
            DrawEllipseBounds(x, y, x + width, y + height, isFill, isStroke, FillBrush, StrokePen, Unit);
        }

        /// <summary>
        /// Approximates the ellipse inside the four edges with four curve segments. The edges may
        /// come in either order because the minimum and maximum are taken below.
        /// </summary>
        internal void DrawEllipseBounds(float left, float top, float right, float bottom, bool isFill, bool isStroke, SolidBrush currentBrush, Pen currentPen, PDFMeasurementUnit mUnit)
        {
            string stra = "";
            try
            {
                WriteOperatorSetup();

                if (IsClipped)
                {
                    // check that rectangle is valid
                    if (PdfConverter.ConvertToPoints(mUnit, left) + MarginLeft > PageWidth - RightMargin)
                        { WriteOperatorPrefix(); return; }
                    if (!(PdfConverter.ConvertToPoints(mUnit, top) + BorderTop + BorderLeft <= PageHeight - BottomMargin))
                        { WriteOperatorPrefix(); return; }

                    // Margins are in points while the edges are still in mUnit, so each shift is
                    // divided by points per unit. For example, MarginLeft 36 at 72 points per unit
                    // moves left and right by 0.5.
                    left += MarginLeft / PdfConverter.GetPointsPerUnit(mUnit);
                    top += (BorderTop + BorderLeft) / PdfConverter.GetPointsPerUnit(mUnit);
                    WriteTransform();
                    right += MarginLeft / PdfConverter.GetPointsPerUnit(mUnit);
                    bottom += (BorderTop + BorderLeft) / PdfConverter.GetPointsPerUnit(mUnit);
                    WriteTransform();
                }

                // k, about 0.5523, is the well-known factor for approximating a quarter circle
                // with a cubic Bézier curve.
                double k = 1.3333333333333333 * (Math.Sqrt(2) - 1);

                double minX = (left >= right) ? right : left;
                double maxX = (left <= right) ? right : left;
                double xCenter = (left + right) / 2d;
                // For left 0, right 100, top 0, bottom 50, this gives xCenter 50, ctrlX1 22.39 and
                // ctrlX2 77.61, then yCenter 25, ctrlY1 38.81 and ctrlY2 11.19.
                double ctrlX1 = xCenter - k * (xCenter - minX);
                double ctrlX2 = xCenter + k * (xCenter - minX);

                double minY = (top >= bottom) ? bottom : top;
                double maxY = (top <= bottom) ? bottom : top;
                double yCenter = (top + bottom) / 2d;
                double ctrlY1 = yCenter - k * (yCenter - maxY);
                double ctrlY2 = yCenter + k * (yCenter - maxY);

                // LastX and LastY record the path's start point, the middle of the maxY edge, in
                // unit coordinates.
                LastX = (float)xCenter;
                LastY = (float)maxY;
                BuildDrawCommand(isFill, isStroke, currentBrush, currentPen, Style);

                // Only this start point is converted to points here; WriteCurveTo receives unit
                // values together with mUnit.
                double startX = PdfConverter.ConvertToPoints(mUnit, (float)xCenter) + OffsetX;
                double startY = PdfConverter.ConvertYFromUnits(mUnit, (float)maxY, PageHeight) + OffsetY;

                stra = new StringBuilder(" ")
                    .Append(startX.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("cbpbnagcppmcmpddjpkdgpbe", 178659042)), PdfConstants.InvariantCulture))
                    .Append(' ')
                    .Append(startY.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("loijgopjingkfnnkcnelpmll", 419010747)), PdfConstants.InvariantCulture))
                    .ToString();
                ContentStream.Stream.Write(PdfConverter.StringToBytes(stra), 0, stra.Length);

                stra = new StringBuilder(" ").Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("ocmi", 2042923969))).ToString();
                ContentStream.Stream.Write(PdfConverter.StringToBytes(stra), 0, stra.Length);

                // Each call passes three points, and its last point is where the next call
                // continues. The calls go through (maxX, yCenter), (xCenter, minY) and (minX,
                // yCenter), and the fourth ends at (xCenter, maxY), the start point.
                WriteCurveTo((float)ctrlX2, (float)maxY, (float)maxX, (float)ctrlY1, (float)maxX, (float)yCenter, mUnit);
                WriteCurveTo((float)maxX, (float)ctrlY2, (float)ctrlX2, (float)minY, (float)xCenter, (float)minY, mUnit);
                WriteCurveTo((float)ctrlX1, (float)minY, (float)minX, (float)ctrlY2, (float)minX, (float)yCenter, mUnit);
                WriteCurveTo((float)minX, (float)ctrlY1, (float)ctrlX1, (float)maxY, (float)xCenter, (float)maxY, mUnit);

                // Chooses the paint operator the same way as WriteRectangle: fill and stroke, fill
                // only, stroke only, or none when both flags are false.
                if (isFill && isStroke)
                {
                    stra = new StringBuilder(" ").Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("faai", 571506627))).ToString();
                    ContentStream.Stream.Write(PdfConverter.StringToBytes(stra), 0, stra.Length);
                }
                else if (isFill)
                {
                    stra = new StringBuilder(" ").Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("fglp", 1634663167))).ToString();
                    ContentStream.Stream.Write(PdfConverter.StringToBytes(stra), 0, stra.Length);
                }
                else if (isStroke)
                {
                    stra = new StringBuilder(" ").Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("ikhm", 952747861))).ToString();
                    ContentStream.Stream.Write(PdfConverter.StringToBytes(stra), 0, stra.Length);
                }

                WriteOperatorPrefix();
            }
            catch (Exception exp)
            {
                throw new PDFException(exp.Message);
            }
        }

        /// <summary>
        /// Splits the points into parallel x and y arrays for WritePath. A null array throws at
        /// points.Length, and an empty one reaches WritePath as two empty arrays.
        /// </summary>
        public void DrawPolygon(Pen pen, PointF[] points, bool isFill, bool isStroke)
        {
            float[] x = new float[points.Length];
            float[] y = new float[points.Length];
            for (int i = 0; i < points.Length; i++)
            {
                x[i] = points[i].X;
                y[i] = points[i].Y;
            }
            WritePath(x, y, isFill, isStroke, FillBrush, pen, Unit);
        }

        /// <summary>
        /// Same splitting as the overload above, but the stroke uses StrokePen.
        /// </summary>
        public void DrawPolygon(PointF[] points, bool isFill, bool isStroke)
        {
            float[] x = new float[points.Length];
            float[] y = new float[points.Length];
            for (int i = 0; i < points.Length; i++)
            {
                x[i] = points[i].X;
                y[i] = points[i].Y;
            }
            WritePath(x, y, isFill, isStroke, FillBrush, StrokePen, Unit);
        }

        /// <summary>
        /// The arrays go to WritePath as given, with no check here that their lengths match.
        /// </summary>
        public void DrawPolygon(Pen pen, float[] xPoints, float[] yPoints, bool isFill, bool isStroke)
        {
            WritePath(xPoints, yPoints, isFill, isStroke, FillBrush, pen, Unit);
        }
    }
}
