/*
 * Draws polylines, elliptical arcs and circles onto this page by writing drawing text into
 * ContentStream.Stream. Every drawing path follows the same order: WriteOperatorSetup opens the
 * output, coordinates are converted from the caller's unit to points and shifted by
 * OffsetX/OffsetY (plus margins when IsClipped), BuildDrawCommand applies the pen and brush, the
 * path text is written, and WriteOperatorPrefix closes the output. Arcs are split into pieces of
 * at most 90 degrees, and each piece becomes one cubic Bezier built by FormatBezierArc. The public
 * DrawArc and DrawCircle overloads only normalise their arguments and fall back to the page's
 * FillBrush, StrokePen and Unit.
 */
using System;
using System.Text;
using System.IO;
using System.Drawing;
using System.Drawing.Imaging;


namespace Obretec.PDFOneCreate
{
    /// <summary>
    /// The <b>CstPDFPage</b> class is a logical CstPDFPage object that provides drawing capability 
    /// on a specific page in the PDF instance.
    /// </summary>
    public abstract partial class CstPDFPage : PDFNode
    {

        /// <summary>
        /// Writes an open polyline through the paired points xPoints[i], yPoints[i] and then one
        /// closing token chosen by isFill and isStroke. Every failure, including the length check
        /// below and an empty array that makes index 0 throw, is rethrown as a PDFException that
        /// keeps only the original message.
        /// </summary>
        internal void WritePath(float[] xPoints, float[] yPoints, bool isFill, bool isStroke, SolidBrush brush, Pen pen,
                                           PDFMeasurementUnit unit)
            {
                try
                {
                    // Must come before any path text; WriteOperatorPrefix at the end is its
                    // counterpart.
                    WriteOperatorSetup();

                    // The arrays are paired by index, so a length mismatch would leave points
                    // without a partner.
                    if (xPoints.Length != yPoints.Length)
                    {
                        throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecoder.StringDecryptor.Decrypt("lbjfndagcehgkcogcdfhmcmhecdinakijcbjacijccpjfcgkbcnk", 2020038866))));
                    }

                    int index;
                    float[] controlPoints1X, controlPoints1Y;
                    // The converted arrays have the same length as the input, one point per input
                    // vertex.
                    int controlPointsLength = xPoints.Length;
                    controlPoints1X = new float[controlPointsLength];
                    controlPoints1Y = new float[controlPointsLength];

                    #region 'Convert given points to control points'
                    for (index = 0; index < controlPointsLength; index ++)
                    {
                        // X becomes points plus OffsetX; Y goes through ConvertYFromUnits with
                        // PageHeight, so it is measured differently from X.
                        controlPoints1X[index] = PdfConverter.ConvertToPoints(unit, (float)xPoints[index]) + OffsetX;
                        controlPoints1Y[index] = PdfConverter.ConvertYFromUnits(unit, (float)yPoints[index], PageHeight) + OffsetY;

                        // With IsClipped, X is shifted right by MarginLeft, and Y is lowered by
                        // BorderTop + BorderLeft because it is subtracted. Both shifts happen
                        // after conversion, so they are in points.
                        if (IsClipped)//Move the points as per the page position mode.
                        {
                            controlPoints1X[index] += MarginLeft;
                            controlPoints1Y[index] -= BorderTop + BorderLeft;
                        }


                    }
                    #endregion

                    // Here the transform is always written before the draw command. WriteArcPath
                    // writes it only when IsClipped.
                    WriteTransform();
                    BuildDrawCommand(isFill, isStroke, brush, pen, Style);

                    #region Draw any open curve

                    // The first vertex is written on its own with its own trailing token. The
                    // remaining vertices follow in the loop below with a different token. Numbers
                    // use PdfConstants.InvariantCulture, not the thread culture.
                    string command = " " + controlPoints1X[0].ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("ficfaijfchagpghgmgogjgfh", 1517376085)), PdfConstants.InvariantCulture)
                        + " " + controlPoints1Y[0].ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("lapigagjipmjfpdkcpkkpobl", 1927253723)), PdfConstants.InvariantCulture)
                        + " " + string.Intern(StringDecoder.StringDecryptor.Decrypt("dnmo", 871885926));

                    // The byte count passed is command.Length, the character count of the command.
                    ContentStream.Stream.Write(PdfConverter.StringToBytes(command), 0, command.Length);

                    // Starts at 1 because vertex 0 was written above; a single-point input writes
                    // no segment here.
                    for (index = 1; index < controlPointsLength; index++)
                    {
                        command = " " + controlPoints1X[index].ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("abcblajbnppbkpgchpnceped", 704582112)), PdfConstants.InvariantCulture)
                            + " " + controlPoints1Y[index].ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("lnfggnmgimdhfmkhcmbiplii", 2135319979)), PdfConstants.InvariantCulture)
                            + string.Intern(StringDecoder.StringDecryptor.Decrypt("gemapidb", 256838694));

                        ContentStream.Stream.Write(PdfConverter.StringToBytes(command), 0, command.Length);
                    }

                    // LastX/LastY store the last vertex in the caller's units, before conversion,
                    // offsets or margin shifts.
                    LastX = (float)xPoints[controlPointsLength - 1];
                    LastY = (float)yPoints[controlPointsLength - 1];

                    // The three flags give three different closing tokens: both flags, fill only,
                    // or stroke only.
                    if (isFill && isStroke)
                    {
                        command = " " + string.Intern(StringDecoder.StringDecryptor.Decrypt("hcjdmnpdlpge", 1704868031));
                    }
                    else if (isFill)
                    {
                        command = " " + string.Intern(StringDecoder.StringDecryptor.Decrypt("jfjgoaahbfhh", 1370384625));
                    }
                    else if (isStroke)
                    {
                        command = " " + string.Intern(StringDecoder.StringDecryptor.Decrypt("blaggghggjog", 1805541449));
                    }

                    // A trailing space keeps the next written command separate from this one.
                    command = command + " ";
                    ContentStream.Stream.Write(PdfConverter.StringToBytes(command), 0, command.Length);

                    #endregion

                    // Closes what WriteOperatorSetup opened. On an exception this line is skipped
                    // and the catch block rethrows.
                    WriteOperatorPrefix();
                }
                catch (Exception ex)
                {
                    // Wrapping drops the original exception type and stack trace; only ex.Message
                    // survives.
                    throw new PDFException(ex.Message);
                }

        }

        /// <summary>
        /// Draws an arc representing a portion of an ellipse in the specified coordinates using PDFMeasurementUnit.Point measurement unit.
        /// </summary>
        /// <param name="pen">
        /// An Pen that determines the color, width, and style of the arc.
        /// </param>
        /// <param name="rect">
        /// A System.Drawing.Rectangle that represents the bounding rectangle that defines the ellipse from which the arc is drawn.
        /// </param>
        /// <param name="startAngle">
        /// The starting angle of the arc, measured in degrees clockwise from the x-axis. It is recommended provide a value greater than
        /// the sweep angle when the start angle is negative.
        /// </param>
        /// <param name="sweepAngle">
        /// The angle between startAngle and the end of the arc, measured in degrees clockwise from the startAngle parameter.
        /// </param>
        public void DrawArc(Pen pen, RectangleF rect, float startAngle, float sweepAngle)
        {
            // Coordinates are read in the page's Unit. FillBrush is passed on, but WriteArcPath
            // always builds a stroke-only command.
            WriteArcPath(rect, startAngle, sweepAngle, FillBrush, pen, Unit);
        
        }

        /// <summary>
        /// Draws an arc representing a portion of an ellipse in the specified coordinates using the measurement unit; which defines the drawing co-ordinates.
        /// </summary>
        /// <param name="x">
        /// The x-coordinate of the upper-left corner of the arc to be drawn.
        /// </param>
        /// <param name="y">
        /// The y-coordinate of the upper-left corner of the arc to be drawn.
        /// </param>
        /// <param name="width">
        /// The width of the arc to be drawn.
        /// </param>
        /// <param name="height">
        /// The height of the arc to be drawn.
        /// </param>
        /// <param name="startAngle">
        /// The starting angle of the arc, measured in degrees clockwise from the x-axis. It is recommended provide a value greater than
        /// the sweep angle when the start angle is negative.
        /// </param>
        /// <param name="sweepAngle">
        /// The angle between startAngle and the end of the arc, measured in degrees clockwise from the startAngle parameter.
        /// </param>
        public void DrawArc(float x, float y, float width, float height, float startAngle, float sweepAngle)
        {

            // Same as the Pen overload, but the pen is the page's StrokePen.
            RectangleF rect = new RectangleF(x, y, width, height);
            WriteArcPath(rect, startAngle, sweepAngle, FillBrush, StrokePen, Unit);
        
        }


        /// <summary>
        /// Draws an arc representing a portion of an ellipse in the specified coordinates using PDFMeasurementUnit.Point measurement unit.
        /// </summary>
        /// <param name="pen">
        /// An Pen that determines the color, width, and style of the arc.
        /// </param>
        /// <param name="rect">
        /// A System.Drawing.Rectangle that represents the bounding rectangle that defines the ellipse from which the arc is drawn.
        /// </param>
        /// <param name="startAngle">
        /// The starting angle of the arc, measured in degrees clockwise from the x-axis. It is recommended provide a value greater than
        /// the sweep angle when the start angle is negative.
        /// </param>
        /// <param name="sweepAngle">
        /// The angle between startAngle and the end of the arc, measured in degrees clockwise from the startAngle parameter.
        /// </param>
        public void DrawArc(Pen pen, Rectangle rect, float startAngle, float sweepAngle)
        {
            // The integer Rectangle is copied into a RectangleF because WriteArcPath works only
            // with floats.
            RectangleF rect_PDF = new RectangleF(rect.X, rect.Y, rect.Width, rect.Height);
            WriteArcPath(rect_PDF, startAngle, sweepAngle, FillBrush, pen, Unit);
        
        }

        /// <summary>
        /// Draws an arc representing a portion of an ellipse in the specified coordinates using the measurement unit; which defines the drawing co-ordinates.
        /// </summary>
        /// <param name="x">
        /// The x-coordinate of the upper-left corner of the arc to be drawn.
        /// </param>
        /// <param name="y">
        /// The y-coordinate of the upper-left corner of the arc to be drawn.
        /// </param>
        /// <param name="width">
        /// The width of the arc to be drawn.
        /// </param>
        /// <param name="height">
        /// The height of the arc to be drawn.
        /// </param>
        /// <param name="startAngle">
        /// The starting angle of the arc, measured in degrees clockwise from the x-axis. It is recommended provide a value greater than
        /// the sweep angle when the start angle is negative.
        /// </param>
        /// <param name="sweepAngle">
        /// The angle between startAngle and the end of the arc, measured in degrees clockwise from the startAngle parameter.
        /// </param>
        public void DrawArc(int x, int y, int width, int height, float startAngle, float sweepAngle)
        {
            // The integers widen to float exactly for ordinary page sizes.
            RectangleF rect = new RectangleF(x, y, width, height);
            WriteArcPath(rect, startAngle, sweepAngle, FillBrush, StrokePen, Unit);
        
        }

        /// <summary>
        /// Draws an elliptical arc inside rect, given in the caller's unit. It writes the start
        /// point, then one Bezier piece per 90 degrees of sweep plus any remainder, then one
        /// closing token. A zero sweep writes only the start point and the closing token.
        /// </summary>
        internal void WriteArcPath(RectangleF rect, float startAngle, float sweepAngle, SolidBrush brush, Pen pen,
                                           PDFMeasurementUnit unit)
        {
            // GDI+ measures angles clockwise with y pointing down. Negating the angle makes the
            // same visual position come out right when the y axis points up.
            startAngle = -startAngle;//GDIplus starts drawing from 2nd quad, so invert the angle, so that we draw from 1st quad

            double angle = startAngle;
            // Setup is written before the early return below, so a rejected arc has still called
            // it.
            WriteOperatorSetup();

            #region 'Find the arc bounding rect'
            // When IsClipped, an arc whose top-left corner lies past the right margin or below the
            // bottom margin is dropped, and no path is written. Only the corner is tested, not the
            // whole rectangle.
            if (IsClipped)//Move the points as per the page position mode.
            {
                if ((PdfConverter.ConvertToPoints(unit, (float)rect.X) + MarginLeft > PageWidth - RightMargin)
                        || (PdfConverter.ConvertToPoints(unit, (float)rect.Y) + BorderTop + BorderLeft > PageHeight - BottomMargin))
                {
                    WriteOperatorPrefix();
                    return;
                }

                // The margins are in points, so they are divided by points-per-unit before being
                // added to unit coordinates. For example, MarginLeft 36 with 72 points per unit
                // adds 0.5.
                rect.X += MarginLeft / PdfConverter.GetPointsPerUnit(unit);
                rect.Y += (BorderTop + BorderLeft) / PdfConverter.GetPointsPerUnit(unit);
                WriteTransform();
            }

            // From here rect is in points: X and Y are page positions including the offsets, and
            // Width and Height are plain lengths.
            rect.X = PdfConverter.ConvertToPoints(unit, rect.X) + OffsetX;
            rect.Y = PdfConverter.ConvertYFromUnits(unit, rect.Y, PageHeight) + OffsetY;
            rect.Width = PdfConverter.ConvertToPoints(unit, rect.Width);
            rect.Height = PdfConverter.ConvertToPoints(unit, rect.Height);
            #endregion

            double x0, y0, radiusX, radiusY, theta, sin, cos;
            // y0 is rect.Y minus half the height, so the converted rect.Y is treated as the top
            // edge with y growing upward.
            x0 = rect.X + rect.Width / 2f;
            y0 = rect.Y - rect.Height / 2f;
            radiusX = rect.Width / 2f;
            radiusY = rect.Height / 2f;

            // Adding 180 degrees and then subtracting the cosine and sine terms cancels out. The
            // start point is therefore center + (radiusX·cos a, radiusY·sin a), where a is the
            // negated start angle. For a startAngle of 0 this gives (x0 + radiusX, y0), the
            // rightmost point.
            angle += 180d;
            theta = Math.PI * angle / 180d;
            sin = Math.Sin(theta);
            cos = Math.Cos(theta);

            // Arcs are always stroke-only; the brush never fills them.
            BuildDrawCommand(false, true, brush, pen, Style);

            StringBuilder sb = new StringBuilder();
            // Writes the start point with its token. The pieces appended below continue from this
            // point.
            sb.Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("ljbl", 88715643))
                + (x0 - radiusX * cos).ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("mpbnhpinjopngogodonoaoep", 962515404)), PdfConstants.InvariantCulture)
                + string.Intern(StringDecoder.StringDecryptor.Decrypt("bpmf", 1617648849))
                + (y0 - radiusY * sin).ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("phaakhhamgoajgfbggmbdgdc", 1871708239)), PdfConstants.InvariantCulture)
                + string.Intern(StringDecoder.StringDecryptor.Decrypt("olkgiachilih", 1625189022)));

            // d walks downward from the negated start angle. Going from d to d - 90 is clockwise
            // in the y-up space, which matches a positive GDI+ sweep.
            double d = startAngle;

            #region 'For +ve large arcs'
            // Each piece covers exactly 90 degrees, where a cubic Bezier stays close to the
            // ellipse. For example, a 200 degree sweep gives pieces d→d-90 and d-90→d-180, then a
            // 20 degree remainder d-180→d-200. A negative sweep is split the same way by the
            // second loop.
            while (sweepAngle > 90f)
            {
                sb.Append(FormatBezierArc(rect.X, rect.Y, rect.Width, rect.Height, d, d - 90d));
                sweepAngle -= 90f;
                d -= 90d;
            }
            while (sweepAngle < -90f)
            {
                sb.Append(FormatBezierArc(rect.X, rect.Y, rect.Width, rect.Height, d, d + 90d));
                sweepAngle += 90f;
                d += 90d;
            }
            #endregion

            // After the loop, sweepAngle is at most 90. The test skips a zero-length piece, for
            // example when the sweep was an exact multiple of 90 or zero.
            if (sweepAngle != 0f)
            {
                sb.Append(FormatBezierArc(rect.X, rect.Y, rect.Width, rect.Height, d, d - sweepAngle));
            }

            // Ends the path with one fixed token after all the pieces.
            sb.Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("ohlpokcaihja", 410385246)));

            // The whole arc goes out in one write, using sb.Length as the count.
            ContentStream.Stream.Write(PdfConverter.StringToBytes(sb.ToString()), 0, sb.Length);
            WriteOperatorPrefix();
        }

        /// <summary>
        /// Returns the text for one cubic Bezier piece of the ellipse in the box (x, y = top-left
        /// in y-up points, width, height), from startAngle to endAngle in degrees. The string is
        /// three points, each followed by a separator, and it ends with a fixed token. It is static
        /// and uses no page state.
        /// </summary>
        internal static string FormatBezierArc(double x, double y, double width, double height, double startAngle,
                                               double endAngle)
        {
            double centerX, centerY, radiusX, radiusY;
            centerX = x + width / 2d;
            // The center is below the top edge, matching the y-up convention in WriteArcPath.
            centerY = y - height / 2d;
            radiusX = width / 2d;
            radiusY = height / 2d;

            // The +180 is undone by the minus signs in the point formulas below. The result is the
            // usual point center + r·(cos θ, sin θ) and the tangent directions for the original
            // angles.
            startAngle += 180d;
            endAngle += 180d;

            double start, end, k;
            start = Math.PI * startAngle / 180d;
            end = Math.PI * endAngle / 180d;
            // k is the standard tangent length for a Bezier arc: 4/3·(1 − cos(h))/sin(h), where h
            // is half the sweep. For a 90 degree piece, h = 45°, so k = 4/3·0.2929/0.7071 ≈
            // 0.5523. A clockwise piece has a negative h, which makes k negative and flips the
            // tangents to match. A zero sweep would divide 0 by 0, which is why the caller skips
            // it.
            k = 4d / 3d * (1d - Math.Cos((end - start) / 2d)) / Math.Sin((end - start) / 2d);

            double sinStart = Math.Sin(start);
            double sinEnd = Math.Sin(end);
            double cosStart = Math.Cos(start);
            double cosEnd = Math.Cos(end);

            String[] strArr = new String[12];
            // First control point: start on the ellipse, moved along the tangent at start and
            // scaled by k and the radii.
            strArr[0] = (centerX - radiusX * (cosStart - k * sinStart)).ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("jjddejkdgibediieaipenhgf", 964047721)), PdfConstants.InvariantCulture);
            strArr[1] = string.Intern(StringDecoder.StringDecryptor.Decrypt("ogpe", 866275150));
            strArr[2] = (centerY - radiusY * (sinStart + k * cosStart)).ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("jhdbehkbggbcdgicagpcnfgd", 1349587785)), PdfConstants.InvariantCulture);
            strArr[3] = string.Intern(StringDecoder.StringDecryptor.Decrypt("dhga", 1419118163));
            strArr[4] = (centerX - radiusX * (cosEnd + k * sinEnd)).ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("ghlcbhcddgjdagaenfhekfoe", 1725508422)), PdfConstants.InvariantCulture);
            strArr[5] = string.Intern(StringDecoder.StringDecryptor.Decrypt("jlko", 2054285977));
            strArr[6] = (centerY - radiusY * (sinEnd - k * cosEnd)).ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("bkbgmjigoipglighiinhfiei", 484532593)), PdfConstants.InvariantCulture);
            strArr[7] = string.Intern(StringDecoder.StringDecryptor.Decrypt("onpn", 1760419774));
            // The last point is the arc's end on the ellipse, so the next piece starts where this
            // one ends.
            strArr[8] = (centerX - radiusX * cosEnd).ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("obamjbhmlaomiafnfamncado", 1236254702)), PdfConstants.InvariantCulture);
            strArr[9] = string.Intern(StringDecoder.StringDecryptor.Decrypt("hdad", 1770270743));
            strArr[10] = (centerY - radiusY * sinEnd).ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("ckienjpepigfminfjieggilg", 1325090930)), PdfConstants.InvariantCulture);
            strArr[11] = string.Intern(StringDecoder.StringDecryptor.Decrypt("ppakpdikjpok", 1079419103));
            return String.Concat(strArr);
        }


      





        /// <summary>
        /// Draws a circle in the specified coordinates using PDFMeasurementUnit.Point  measurement unit, with the specified mode of drawing. The coordinates 
        /// of the circle drawn is pen position.
        /// </summary>
        /// <param name="x">
        /// The x-coordinate of the center of the circle to be drawn.
        /// </param>
        /// <param name="y">
        /// The y-coordinate of the center of the circle to be drawn.
        /// </param>
        /// <param name="radius">
        /// The radius of the circle to be drawn.
        /// </param>
        /// <param name="isFill">
        /// Indicates whether to fill the circle.
        /// </param>
        /// <param name="isStroke">
        /// Indicates whether to paint the outline of the circle.
        /// </param>
        public void DrawCircle(float x, float y, float radius, bool isFill, bool isStroke)
        {
            // The center and radius become the left, top, right and bottom bounds. For example,
            // x=100, y=50, radius=20 gives 80, 30, 120, 70. The units are the page's Unit, and the
            // pen is StrokePen.
            DrawEllipseBounds((float)x - radius, (float)y - radius, (float)x + radius, (float)y + radius, isFill, isStroke, FillBrush, StrokePen, Unit);
        
        }

        /// <summary>
        /// Draws a circle in the specified coordinates using measurement unit, with the specified mode of drawing; where the coordinates define drawing co-ordinates.
        /// </summary>
        /// <param name="x">
        /// The x-coordinate of the center of the circle to be drawn.
        /// </param>
        /// <param name="y">
        /// The y-coordinate of the center of the circle to be drawn.
        /// </param>
        /// <param name="radius">
        /// The radius of the circle to be drawn.
        /// </param>
        /// <param name="isFill">
        /// Indicates whether to fill the circle.
        /// </param>
        /// <param name="isStroke">
        /// Indicates whether to paint the outline of the circle.
        /// </param>
        public void DrawCircle(int x, int y, float radius, bool isFill, bool isStroke)
        {
            // Integer centers widen to float before the radius is added, so the bounds are not
            // rounded.
            DrawEllipseBounds(x - radius,y - radius,x + radius,y + radius, isFill, isStroke, FillBrush, StrokePen, Unit);
        
        }
        
        /// <summary>
        /// Draws a circle in the specified coordinates using PDFMeasurementUnit.Point measurement unit using the specified pen. The coordinates 
        /// of the circle drawn is pen position
        /// </summary>
        /// <param name="pen">
        /// An Pen that determines the color, width, and style of the circle.
        /// </param>
        /// <param name="x">
        /// The x-coordinate of the center of the circle to be drawn.
        /// </param>
        /// <param name="y">
        /// The y-coordinate of the center of the circle to be drawn.
        /// </param>
        /// <param name="radius">
        /// The radius of the circle to be drawn.
        /// </param>
        /// <param name="isFill">
        /// Indicates whether to fill the circle.
        /// </param>
        /// <param name="isStroke">
        /// Indicates whether to paint the outline of the circle.
        /// </param>
        public void DrawCircle(Pen pen, float x, float y, float radius, bool isFill, bool isStroke)
        {   
            // Same bounds as the float overload, but drawn with the given pen instead of
            // StrokePen; the fill still uses FillBrush.
            DrawEllipseBounds((float)x - radius, (float)y - radius, (float)x + radius, (float)y + radius, isFill, isStroke, FillBrush, pen, Unit);
        
        }
       
        /// <summary>
        /// Draws a circle in the specified coordinates using the specified pen. The coordinates of the circle drawn are measurement unit; which define drawing coordinates.
        /// </summary>
        /// <param name="pen">
        /// An Pen that determines the color, width, and style of the circle.
        /// </param>
        /// <param name="x">
        /// The x-coordinate of the center of the circle to be drawn.
        /// </param>
        /// <param name="y">
        /// The y-coordinate of the center of the circle to be drawn.
        /// </param>
        /// <param name="radius">
        /// The radius of the circle to be drawn.
        /// </param>
        /// <param name="isFill">
        /// Indicates whether to fill the circle.
        /// </param>
        /// <param name="isStroke">
        /// Indicates whether to paint the outline of the circle.
        /// </param>
        public void DrawCircle(Pen pen, int x, int y, float radius, bool isFill, bool isStroke)
        {
            // Integer-center version of the Pen overload; it casts to float before adding or
            // subtracting the radius.
            DrawEllipseBounds((float)x - radius, (float)y - radius, (float)x + radius, (float)y + radius, isFill, isStroke, FillBrush, pen, Unit);
        }




    }
}
