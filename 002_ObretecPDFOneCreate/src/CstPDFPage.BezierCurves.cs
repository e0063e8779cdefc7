/*
 * Draws rounded rectangles and cubic Bezier curves on a PDF page by writing path operators as text
 * into the page's content stream. The public DrawBezierCurve overloads only forward their
 * arguments, filling in defaults: the page's FillBrush, StrokePen when no pen is given,
 * stroke-only painting when the flags are omitted, and the page's current Unit. Overloads with one
 * control point go to DrawCurve and those with two go to WriteArc. RenderBezierPath builds a
 * rounded rectangle in a fixed order: setup, an optional shift into the clipped area, the
 * transform, the paint state, a start point, four corner arcs, then one painting operator. Every
 * coordinate passes through PdfConverter, so input in any PDFMeasurementUnit is written to the
 * stream as points.
 */
using System;
using System.IO;
using System.Drawing;

namespace Obretec.PDFOneCreate
{
    /// <summary>
    /// Derived classes of <see cref="CstPDFPage"/> will only be publically visible.
    /// This class defines properites and methods for a page similar to that defined for an acrobat document.
    /// </summary>
    /// <remarks>For details on the actual structure of a page please refer to the
    /// PDF Reference. For details about the PDF library functions and classes, please refer to the class
    /// <see cref="T:PDFNode">PDFNode</see>.&nbsp;&nbsp; 
    /// 
    /// <para>PDF documents for example are collections of different Pages.&nbsp;
    /// Each page is like a piece of paper, which you can place in a document, insert after or before other pages, arrange
    /// the contents in a manner you want using functions in the PDF library.</para>
    /// </remarks>
    public abstract partial class CstPDFPage : PDFNode
    {

    #region Private/Protected methods

        /// <summary>
        /// Writes a rounded rectangle whose lower-left corner is (x, y) in the given unit, with
        /// corner radii radiusX horizontally and radiusY vertically. The order of calls matters:
        /// setup, then the clip shift, then the transform and the paint state, all before any
        /// coordinates are written. Each corner is drawn as a quarter arc by AppendArc, so x, y,
        /// width and height stay in caller units until AppendArc and MoveTo convert them. The fill
        /// and stroke flags decide which painting operator, if any, ends the path.
        /// </summary>
        internal void RenderBezierPath(float x, float y, float width, float height, float radiusX, float radiusY, bool isFill, bool isStroke, System.Drawing.SolidBrush brush, System.Drawing.Pen pen, PDFMeasurementUnit unit)
        {
            // Hold the start point of the shape after conversion to points and after the page
            // offsets are added.
            float xPos = 0;
            float yPos = 0;
            // Reused for each piece of text sent to the stream: first the start point, later the
            // painting operator.
            string command = "";
            try
            {
                // Runs before the clip test, so it has already run even when the shape is then
                // skipped.
                WriteOperatorSetup();
                // When the page is clipped, coordinates count from inside the margins, and shapes
                // that start past the usable area are dropped instead of drawn.
                if (IsClipped)
                {
                    // The start x is compared in points against the right edge of the usable area.
                    // For example, if x converts to 576 points, MarginLeft is 36, PageWidth is 612
                    // and RightMargin is 36, then 612 > 576 and the method returns without
                    // drawing.
                    if (PdfConverter.ConvertToPoints(unit, x) + MarginLeft > PageWidth - RightMargin)
                    {
                        // An early return writes no path and no painting operator, only the
                        // WriteOperatorPrefix that closes what the setup opened.
                        WriteOperatorPrefix();
                        return;
                    }
                    // Does the same test for y, in points, adding both BorderTop and BorderLeft,
                    // against PageHeight minus BottomMargin.
                    if (PdfConverter.ConvertToPoints(unit, y) + BorderTop + BorderLeft > PageHeight - BottomMargin)
                    {
                        WriteOperatorPrefix();
                        return;
                    }
                    // The margins are in points, so they are divided by the points per unit to
                    // convert them back into the caller's unit. For example, a MarginLeft of 36 at
                    // 72 points per unit moves x right by 0.5. The corner calls below still take
                    // unit values, so the shift has to be made in those units.
                    x += MarginLeft / PdfConverter.GetPointsPerUnit(unit);
                    // Shifts y in the same way by BorderTop plus BorderLeft, converted to the
                    // caller's unit. This keeps the clip test and the drawn position in agreement.
                    y += (BorderTop + BorderLeft) / PdfConverter.GetPointsPerUnit(unit);
                }
                // Comes after the clip shift and before any coordinates are written, so the start
                // point and the corner arcs all follow the same transform.
                WriteTransform();
                // The start x is the left edge of the shape, converted to points and then shifted
                // by the page's OffsetX.
                xPos = PdfConverter.ConvertToPoints(unit, x) + OffsetX;
                // The start y sits radiusY above y, which is where the straight left side begins.
                // ConvertYFromUnits takes PageHeight so it can place y on the page. OffsetY is
                // added after the conversion.
                yPos = PdfConverter.ConvertYFromUnits(unit, y + radiusY, PageHeight) + OffsetY;
                // Sets the paint state from the flags, brush, pen and the page Style before the
                // first coordinate is written, so the path is painted with these settings.
                BuildDrawCommand(isFill, isStroke, brush, pen, Style);
                // Formats both numbers with PdfConstants.InvariantCulture, so the decimal
                // separator in the stream does not depend on the machine's locale.
                command = ' ' + xPos.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("fkgcaknccjedpildmicejije", 2020812405)), PdfConstants.InvariantCulture) + ' ' + yPos.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("effbpembbedcodkcldbdidid", 1093801252)), PdfConstants.InvariantCulture);
                // A decoded operator is appended after the two coordinates, separated by a space.
                command = command + ' ' + string.Intern(StringDecoder.StringDecryptor.Decrypt("pfid", 1816410098));
                // The string is turned into bytes and written directly to the content stream at
                // its current end.
                ContentStream.Stream.Write(PdfConverter.StringToBytes(command), 0, command.Length);

                // Draws the left side up to the upper-left corner, radiusY below the top.
                // Example: with x=0, y=0, width=100, height=50 and radiusX=radiusY=10, the line
                // goes to (0, 40).
                MoveTo(x, y + height - radiusY, unit);
                // The quarter arc lies inside a box 2*radiusX wide and 2*radiusY high whose left
                // edge is x and whose top is y+height. It starts at 180 degrees and sweeps 90
                // degrees. In the example the box is at (0, 30), size 20 by 20.
                AppendArc(x, (y + height) - radiusY * 2f, radiusX * 2f, radiusY * 2f, 180f, 90f, unit);
                // Starts the upper-right corner radiusX left of the right side, on the top edge;
                // in the example at (90, 50).
                MoveTo(x + width - radiusX, y + height, unit);
                // Its box touches the right side and the top; in the example at (80, 30). The arc
                // starts at 270 degrees and sweeps 90.
                AppendArc(x + width - radiusX * 2f, y + height - radiusY * 2f, radiusX * 2f, radiusY * 2f, 270f, 90f, unit);
                // Starts the lower-right corner on the right side, radiusY above y; in the example
                // at (100, 10).
                MoveTo(x + width, y + radiusY, unit);
                // Its box touches the right side and the bottom; in the example at (80, 0). The
                // arc starts at 0 degrees and sweeps 90.
                AppendArc(x + width - radiusX * 2f, y, radiusX * 2f, radiusY * 2f, 0f, 90f, unit);
                // Starts the lower-left corner radiusX right of x on the bottom edge; in the
                // example at (10, 0).
                MoveTo(x + radiusX, y, unit);
                // Its box sits at (x, y); in the example at (0, 0). The arc starts at 90 degrees
                // and sweeps 90, so the four corners together cover 360 degrees.
                AppendArc(x, y, radiusX * 2f, radiusY * 2f, 90f, 90f, unit);

                // Exactly one painting operator is chosen from the two flags. If both flags are
                // false, none of the branches runs and no painting operator is written.
                if (isFill && isStroke)
                {
                    // Used when the path is both filled and stroked.
                    command = ' ' + string.Intern(StringDecoder.StringDecryptor.Decrypt("fhjikcajjehj", 780568845));
                    ContentStream.Stream.Write(PdfConverter.StringToBytes(command), 0, command.Length);
                }
                else if (isFill && !isStroke)
                {
                    // Used when the path is filled but not stroked.
                    command = ' ' + string.Intern(StringDecoder.StringDecryptor.Decrypt("jolbojccbojc", 1603869569));
                    ContentStream.Stream.Write(PdfConverter.StringToBytes(command), 0, command.Length);
                }
                else if (!isFill && isStroke)
                {
                    // Used when the path is stroked but not filled.
                    command = ' ' + string.Intern(StringDecoder.StringDecryptor.Decrypt("hnklmibmmlim", 1222097519));
                    ContentStream.Stream.Write(PdfConverter.StringToBytes(command), 0, command.Length);
                }
                // Written last, after the painting operator, and only when the method did not
                // return early.
                WriteOperatorPrefix();
            }
            catch (Exception e)
            {
                // Any failure is rethrown as a PDFException that carries only the message text.
                // The original exception type and stack trace are not passed on.
                throw new PDFException(e.Message);
            }
        }

    #endregion

    #region Public methods

        /// <summary>
        /// Draws a cubic bezier curve with the given pen.
        /// </summary>
        /// <param name="startX">x co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="startY">y co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX">x co-ordinate of the control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY">y co-ordinate of the control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endX">x co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endY">y co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="isFill">If true enclosed area is filled.</param>
        /// <param name="isStroke">If true stroke is drawn.</param>
        public void DrawBezierCurve(System.Drawing.Pen pen, float startX, float startY, float ctrlX, float ctrlY, float endX, float endY, bool isFill, bool isStroke)
        {
            // Draws a curve with one control point through DrawCurve, using the caller's pen and
            // flags. The page FillBrush and the page's current Unit are used, so all six
            // coordinates are read in that unit.
            DrawCurve(startX, startY,  ctrlX, ctrlY, endX, endY, isFill, isStroke,  FillBrush,  pen, Unit);
        }

        /// <summary>
        /// Draws a cubic bezier curve with the given pen.
        /// </summary>
        /// <param name="startX">x co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="startY">y co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX">x co-ordinate of the control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY">y co-ordinate of the control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endX">x co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endY">y co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        public void DrawBezierCurve(System.Drawing.Pen pen, float startX, float startY, float ctrlX, float ctrlY, float endX, float endY)
        {
            // Without flags the curve is stroke only. FillBrush is still passed, but it is not
            // used for filling because isFill is false.
            DrawCurve(startX, startY, ctrlX, ctrlY, endX, endY, false, true, FillBrush, pen, Unit);
        }

        /// <overloads>Draws a cubic bezier curve with a given pen.
        /// </overloads>		
        /// <summary>
        /// Draws a cubic bezier curve with default pen.
        /// </summary>
        /// <param name="startX">x co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="startY">y co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX">x co-ordinate of the control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY">y co-ordinate of the control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endX">x co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endY">y co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        public void DrawBezierCurve(float startX, float startY, float ctrlX, float ctrlY, float endX, float endY)
        {
            // Uses the page's StrokePen and stroke-only painting. This is the shortest form for a
            // curve with one control point.
            DrawCurve(startX, startY, ctrlX, ctrlY, endX, endY, false, true, FillBrush, StrokePen, Unit);
        }

        /// <summary>
        /// Draws a cubic bezier curve with default pen.
        /// </summary>
        /// <param name="startX">x co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="startY">y co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX">x co-ordinate of the control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY">y co-ordinate of the control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endX">x co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endY">y co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="isFill">If true enclosed area is filled.</param>
        /// <param name="isStroke">If true stroke is drawn.</param>
        public void DrawBezierCurve(float startX, float startY, float ctrlX, float ctrlY, float endX, float endY, bool isFill, bool isStroke)
        {
            // Like the form above, but the caller chooses fill and stroke while the page's
            // StrokePen is still used. Both flags false reaches DrawCurve with nothing to paint.
            DrawCurve(startX, startY, ctrlX, ctrlY, endX, endY, isFill, isStroke, FillBrush, StrokePen, Unit);
        }

        /// <overloads>Draws a cubic bezier curve with the given pen.
        /// </overloads>	
        ///  <summary>
        /// Draws a cubic bezier curve with the given pen.
        /// </summary>
        /// <param name="startX">x co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="startY">y co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX1">x co-ordinate of the first control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY1">y co-ordinate of the first control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX2">x co-ordinate of the second control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY2">y co-ordinate of the second control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endX">x co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endY">y co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="isFill">If true enclosed area is filled.</param>
        /// <param name="isStroke">If true stroke is drawn.</param>
        public void DrawBezierCurve(System.Drawing.Pen pen, float startX, float startY, float ctrlX1, float ctrlY1, float ctrlX2, float ctrlY2, float endX, float endY, bool isFill, bool isStroke)
        {
            // The two-control-point forms all go to WriteArc instead of DrawCurve, passing the
            // points in start, first control, second control, end order. The caller's pen and
            // flags are used here.
            WriteArc(startX, startY, ctrlX1, ctrlY1, ctrlX2, ctrlY2, endX, endY, isFill, isStroke, FillBrush, pen, Unit);
        }
        
        /// <summary>
        /// Draws a cubic bezier curve with the given pen.
        /// </summary>
        /// <param name="startX">x co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="startY">y co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX1">x co-ordinate of the first control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY1">y co-ordinate of the first control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX2">x co-ordinate of the second control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY2">y co-ordinate of the second control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endX">x co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endY">y co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        public void DrawBezierCurve(System.Drawing.Pen pen, float startX, float startY, float ctrlX1, float ctrlY1, float ctrlX2, float ctrlY2, float endX, float endY)
        {
            // Stroke only with the caller's pen. FillBrush is passed but not used for filling.
            WriteArc(startX, startY, ctrlX1, ctrlY1, ctrlX2, ctrlY2, endX, endY, false, true, FillBrush, pen, Unit);
        }
        
        /// <summary>
        /// Draws a cubic bezier curve with the given pen.
        /// </summary>
        /// <param name="startX">x co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="startY">y co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX1">x co-ordinate of the first control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY1">y co-ordinate of the first control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX2">x co-ordinate of the second control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY2">y co-ordinate of the second control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endX">x co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endY">y co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        public void DrawBezierCurve(float startX, float startY, float ctrlX1, float ctrlY1, float ctrlX2, float ctrlY2, float endX, float endY)
        {
            // Stroke only with the page's StrokePen. The coordinates are read in the page's
            // current Unit.
            WriteArc(startX, startY, ctrlX1, ctrlY1, ctrlX2, ctrlY2, endX, endY, false, true, FillBrush, StrokePen,  Unit);
        }
        
        /// <summary>
        /// Draws a cubic bezier curve with the given pen.
        /// </summary>
        /// <param name="startX">x co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="startY">y co-ordinate of the starting point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX1">x co-ordinate of the first control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY1">y co-ordinate of the first control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlX2">x co-ordinate of the second control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="ctrlY2">y co-ordinate of the second control point which determines the shape of the bezier curve, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endX">x co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="endY">y co-ordinate of the end point of drawing, 
        /// using this page's current unit of measurement. Origin is bottom left corner of the page.</param>
        /// <param name="isFill">If true enclosed area is filled.</param>
        /// <param name="isStroke">If true stroke is drawn.</param>
        public void DrawBezierCurve(float startX, float startY, float ctrlX1, float ctrlY1, float ctrlX2, float ctrlY2, float endX, float endY, bool isFill, bool isStroke)
        {
            // The caller chooses fill and stroke for a two-control-point curve, with the page's
            // StrokePen and FillBrush as pen and brush.
            WriteArc(startX, startY, ctrlX1, ctrlY1, ctrlX2, ctrlY2, endX, endY, isFill, isStroke, FillBrush, StrokePen, Unit);
        }

    #endregion

    }
}
