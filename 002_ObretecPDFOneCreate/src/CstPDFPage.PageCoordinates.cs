/*
 * Turns caller coordinates in the page's current Unit into positions on the page, then writes
 * text, paint settings and path segments into the page's ContentStream. Each WriteText overload
 * builds or reuses a text formatter and a target rectangle, passes the rectangle through
 * ToPageRectangle, and hands the result to DrawFormattedText. ToPageRectangle and ToPagePoint
 * convert to points, shift past margins, crops and borders, limit the result to the drawable area,
 * and convert back. BuildDrawCommand writes the PdfPaintStyle operators, AppendArc splits an arc
 * into pieces of at most 90 degrees for AppendArcCurves, and MoveTo writes a line-to segment and
 * records LastX and LastY.
 */
using System;
using System.Drawing;
using System.IO;

namespace Obretec.PDFOneCreate
{
    public abstract partial class CstPDFPage : PDFNode
    {
        public void WriteText(string str, float x, float y)
        {
            PDFTextFormatter drawTextFormatter = new PDFTextFormatter();
            // The rectangle starts at 0 and y and is as wide as the page. Its height is the page
            // height minus y, both in Unit. For example, with Unit in points, PageHeight 842 and y
            // 100, the height is 742. The x value becomes FirstLinePosition on the formatter and
            // is not the rectangle's left edge.
            RectangleF drawRect = new RectangleF(0, y,
                PdfConverter.ConvertFromPoints(this.Unit, this.PageWidth),
                PdfConverter.ConvertFromPoints(this.Unit, this.PageHeight - PdfConverter.ConvertToPoints(this.Unit,
                y)));
            drawTextFormatter.FirstLinePosition = x;

            // ToPageRectangle may still shrink the 742 height and move the origin past the margins
            // and crops. It returns an empty rectangle if the origin lands outside the drawable
            // area.
            drawRect = this.ToPageRectangle(drawRect);

            DrawFormattedText(str, drawRect, this.DefaultFont, drawTextFormatter, this.Unit,
                this.StrokePen, this.FillBrush, 0, this.ContentStream.Stream);

        }

        public void WriteText(string str, float x, float y, bool wrap)
        {
            PDFTextFormatter drawTextFormatter = new PDFTextFormatter();
            // Only this overload sets Wrap. The other overloads keep the formatter's default.
            drawTextFormatter.Wrap = wrap;
            RectangleF drawRect = new RectangleF(0, y,
                PdfConverter.ConvertFromPoints(this.Unit, this.PageWidth),
                PdfConverter.ConvertFromPoints(this.Unit, this.PageHeight - PdfConverter.ConvertToPoints(this.Unit,
                y)));
            drawTextFormatter.FirstLinePosition = x;

            drawRect = this.ToPageRectangle(drawRect);

            DrawFormattedText(str, drawRect, this.DefaultFont, drawTextFormatter, this.Unit,
                this.StrokePen, this.FillBrush, 0, this.ContentStream.Stream);
        }

        public void WriteText(string str, PDFFont font, float x, float y)
        {
            PDFTextFormatter drawTextFormatter = new PDFTextFormatter();
            RectangleF drawRect = new RectangleF(0, y,
                PdfConverter.ConvertFromPoints(this.Unit, this.PageWidth),
                PdfConverter.ConvertFromPoints(this.Unit, this.PageHeight - PdfConverter.ConvertToPoints(this.Unit,
                y)));
            drawTextFormatter.FirstLinePosition = x;

            drawRect = this.ToPageRectangle(drawRect);

            DrawFormattedText(str, drawRect, font, drawTextFormatter, this.Unit,
                this.StrokePen, this.FillBrush, 0, this.ContentStream.Stream);
        
        }

        public void WriteText(string str, PDFFont font, SolidBrush brush, float x, float y)
        {
            RectangleF drawRect = default(RectangleF);
            PDFTextFormatter drawTextFormatter = new PDFTextFormatter();
            drawRect = new RectangleF(0, y, PdfConverter.ConvertFromPoints(this.Unit, this.PageWidth),
                PdfConverter.ConvertFromPoints(this.Unit, this.PageHeight - PdfConverter.ConvertToPoints(this.Unit,
                y)));
            drawTextFormatter.FirstLinePosition = x;

            drawRect = this.ToPageRectangle(drawRect);

            DrawFormattedText(str, drawRect, font, drawTextFormatter, this.Unit, this.StrokePen, brush, 0,
                this.ContentStream.Stream);
        }

        public void WriteText(string str, PDFFont font, SolidBrush brush, Point point)
        {
            PDFTextFormatter drawTextFormatter = new PDFTextFormatter();
            // Point holds integers, so this overload can only place text at whole units.
            drawTextFormatter.FirstLinePosition = point.X;
            RectangleF drawRect = new RectangleF(0, point.Y,
                PdfConverter.ConvertFromPoints(this.Unit, this.PageWidth),
                PdfConverter.ConvertFromPoints(this.Unit, this.PageHeight -
                                              PdfConverter.ConvertToPoints(this.Unit,
                                              point.Y)));

            drawRect = this.ToPageRectangle(drawRect);

            DrawFormattedText(str, drawRect, font, drawTextFormatter, this.Unit,
                this.StrokePen, brush, 0, this.ContentStream.Stream);
        
        }

        public void WriteText(string str, PDFFont font, SolidBrush brush, Rectangle rectangle)
        {
            PDFTextFormatter drawTextFormatter = new PDFTextFormatter();
            // The Rectangle converts implicitly to RectangleF before it is shifted and clipped.
            RectangleF drawRect = this.ToPageRectangle(rectangle);

            DrawFormattedText(str, drawRect, font, drawTextFormatter, this.Unit,
                this.StrokePen, brush, 0, this.ContentStream.Stream);
        }

        public void WriteText(string str, PDFFont font, SolidBrush brush, RectangleF rectangleF)
        {
            PDFTextFormatter drawTextFormatter = new PDFTextFormatter();
            rectangleF = this.ToPageRectangle(rectangleF);

            DrawFormattedText(str, rectangleF, font, drawTextFormatter, this.Unit,
                this.StrokePen, brush, 0, this.ContentStream.Stream);
        
        }

        public void WriteText(string str, Rectangle rectangle)
        {
            PDFTextFormatter drawTextFormatter = new PDFTextFormatter();
            RectangleF drawRect = this.ToPageRectangle(rectangle);

            DrawFormattedText(str, drawRect, this.DefaultFont, drawTextFormatter, this.Unit,
                this.StrokePen, this.FillBrush, 0, this.ContentStream.Stream);
        }

        public void WriteText(string str, PDFFont font, Rectangle rectangle)
        {
            PDFTextFormatter drawTextFormatter = new PDFTextFormatter();
            RectangleF drawRect = this.ToPageRectangle(rectangle);

            DrawFormattedText(str, drawRect, font, drawTextFormatter, this.Unit,
                this.StrokePen, this.FillBrush, 0, this.ContentStream.Stream);
        }

        public void WriteText(string str, RectangleF rectangleF)
        {
            RectangleF drawRect = this.ToPageRectangle(rectangleF);

            // This uses the page's shared Formatter instead of a new one, so any settings made on
            // Formatter earlier also apply here.
            DrawFormattedText(str, drawRect, this.DefaultFont, this.Formatter, this.Unit,
                this.StrokePen,
                this.FillBrush, 0, this.ContentStream.Stream);
        }

        public void WriteText(string str, RectangleF rectangleF, PDFAlignment alignment)
        {
            PDFTextFormatter drawTextFormatter = new PDFTextFormatter();
            drawTextFormatter.Alignment = alignment;
            RectangleF drawRect = this.ToPageRectangle(rectangleF);

            DrawFormattedText(str, drawRect, this.DefaultFont, drawTextFormatter, this.Unit,
                this.StrokePen,
                this.FillBrush, 0, this.ContentStream.Stream);
        }

        public void WriteText(string str, PDFFont font, Rectangle rectangle, float firstLinePosition)
        {
            PDFTextFormatter drawTextFormatter = new PDFTextFormatter();
            drawTextFormatter.FirstLinePosition = firstLinePosition;
            RectangleF drawRect = this.ToPageRectangle(rectangle);

            DrawFormattedText(str, drawRect, font, drawTextFormatter, this.Unit,
                this.StrokePen, this.FillBrush, 0,
                this.ContentStream.Stream);
        }

        public void WriteText(string str, PDFFont pdfFont, RectangleF rect, float rotationAngle)
        {
            RectangleF drawRect = this.ToPageRectangle(rect);

            // Only this overload passes a rotation angle. Every other WriteText passes 0, and like
            // the one above it uses the shared Formatter.
            DrawFormattedText(str, drawRect, pdfFont, this.Formatter, this.Unit, this.StrokePen,
                this.FillBrush,
                rotationAngle, this.ContentStream.Stream);
        }

        internal PointF ToPagePoint(PointF point)
        {
            // The limits below are in points, so both coordinates are converted first and turned
            // back into Unit at the end.
            float xPt = PdfConverter.ConvertToPoints(this.Unit, point.X);
            float yPt = PdfConverter.ConvertToPoints(this.Unit, point.Y);
            float maxX = this.PageWidth - this.RightMargin - this.CropRight;
            // maxX and maxY are the right and bottom edges of the usable area, inside the margins,
            // crops and FooterGap.
            float maxY = this.PageHeight - this.CropBottom - this.BottomMargin - this.FooterGap;

            xPt += this.MarginLeft + this.CropLeft;
            // The vertical offset is the sum of BorderTop, BorderLeft and BorderBottom, the same
            // sum that ToPageRectangleInUnit adds.
            yPt += this.BorderTop + this.BorderLeft + this.BorderBottom;

            // After the shift, only negative input falls below the left edge. For example, x = -5
            // pt with MarginLeft 36 and CropLeft 0 gives 31, which is raised to 36.
            if (xPt < this.MarginLeft + this.CropLeft)
            {
                xPt = this.MarginLeft + this.CropLeft;
            }

            if (xPt > maxX)
            {
                xPt = maxX;
            }

            if (yPt < this.BorderTop + this.BorderBottom + this.BorderLeft)
            {
                yPt = this.BorderTop + this.BorderBottom + this.BorderLeft;
            }

            // Points past the bottom are pulled back to maxY and not rejected.
            // ToPageRectangleInUnit returns an empty rectangle in that case.
            if (yPt > maxY)
            {
                yPt = maxY;
            }

            return new PointF(PdfConverter.ConvertFromPoints(this.Unit, xPt),
                PdfConverter.ConvertFromPoints(this.Unit, yPt));
        }

        internal RectangleF ToPageRectangle(RectangleF rectangle)
        {
            return this.ToPageRectangleInUnit(rectangle, this.Unit);
        }

        internal RectangleF ToPageRectangleInUnit(RectangleF rectangle, PDFMeasurementUnit convertUnit)
        {
            // All limits are worked out in points. convertUnit is used only to convert in and out,
            // so a caller can clip in a unit other than the page's.
            float width = PdfConverter.ConvertToPoints(convertUnit, rectangle.Width);
            float height = PdfConverter.ConvertToPoints(convertUnit, rectangle.Height);
            float xPt = PdfConverter.ConvertToPoints(convertUnit, rectangle.X);
            float yPt = PdfConverter.ConvertToPoints(convertUnit, rectangle.Y);
            // drawWidth is the room to the right of x inside the margins and crops. For example,
            // PageWidth 612, MarginLeft 36, RightMargin 36, no crop and x 100 give 440, so a width
            // of 500 is cut to 440.
            float drawWidth = this.PageWidth - this.MarginLeft - this.RightMargin - xPt - this.CropLeft -
                              this.CropRight;
            float drawHeight = this.PageHeight - this.BorderTop - this.BottomMargin - this.BorderLeft -
                               this.FooterGap - yPt - this.CropBottom - this.BorderBottom;

            // Width and height are only ever reduced here and never enlarged.
            if (width > drawWidth)
            {
                rectangle.Width = PdfConverter.ConvertFromPoints(convertUnit, drawWidth);
            }

            if (height > drawHeight)
            {
                rectangle.Height = PdfConverter.ConvertFromPoints(convertUnit, drawHeight);
            }

            // The offsets are added after the size check because drawWidth and drawHeight already
            // subtract them.
            yPt = yPt + this.BorderTop + this.BorderLeft + this.BorderBottom;
            xPt = xPt + this.MarginLeft + this.CropLeft;

            // An origin below the footer area or right of the right margin gives a zero
            // RectangleF. Callers then draw into that zero-sized rectangle.
            if (yPt > this.PageHeight - this.FooterGap - this.BottomMargin)
            {
                return new RectangleF();
            }

            if (xPt > this.PageWidth - this.RightMargin)
            {
                return new RectangleF();
            }

            // X and Y go back to convertUnit. Width and Height are already in that unit, either
            // untouched or converted when they were clipped.
            rectangle.X = PdfConverter.ConvertFromPoints(convertUnit, xPt);
            rectangle.Y = PdfConverter.ConvertFromPoints(convertUnit, yPt);
            return new RectangleF(rectangle.X, rectangle.Y, rectangle.Width, rectangle.Height);
        }
        
        internal string BuildDrawCommand(bool hasPen, bool hasBrush, SolidBrush brush, Pen pen,
            ToggleState lineStyle)
        {
            string str = "";
            // A null pen or brush falls back to solid black, so PdfPaintStyle always gets both.
            if (pen == null)
            {
                pen = new Pen(System.Drawing.Color.Black);
            }
            if (brush == null)
            {
                brush = new SolidBrush(System.Drawing.Color.Black);
            }
        
            // The stream is created here if it is missing, so this method can be the first to
            // write to a page.
            if (this.ContentStream == null)
            {
                this.ContentStream = new PDFStream();
            }

            // The seven operators are joined in a fixed order, each after a space: dash, line
            // width, stroke colour, fill colour, cap, join, then miter limit.
            PdfPaintStyle pdfBrush = new PdfPaintStyle(pen, brush, lineStyle);
            str += " " + pdfBrush.dashArray;
            str += " " + pdfBrush.lineWidthOperator;
            str += " " + pdfBrush.strokeColor;
            str += " " + pdfBrush.fillColor;
            str += " " + pdfBrush.lineCapOperator;
            str += " " + pdfBrush.lineJoinOperator;
            str += " " + pdfBrush.miterLimitOperator;

            // The byte count is the character count of str. The same string is returned to the
            // caller as well.
            this.ContentStream.Stream.Write(PdfConverter.StringToBytes(str), 0, str.Length);
            return str;
        }
        
        internal void AppendArc(float x, float y, float width, float height, float startAngle, float sweepAngle,
            PDFMeasurementUnit unit)
        {
            try
            {
                // The centre and half-axes come from the bounding box. For example, x 0, y 0,
                // width 100, height 50 give centre (50, 25) and radii 50 and 25.
                float endAngle = startAngle + sweepAngle;
                float centerX = x + width / 2;
                float centerY = y + height / 2;
                float halfWidth = width / 2;
                float halfHeight = height / 2;

                // Both angles are moved by 180 degrees before being split, so AppendArcCurves
                // receives angles in that shifted frame.
                startAngle = startAngle + 180;
                endAngle = endAngle + 180;

                // A negative sweep becomes a forward sweep. For example, start 0 and sweep -90
                // give start 180 and end 90, which becomes 450, so 270 degrees are drawn.
                while (endAngle < startAngle)
                {
                    endAngle = endAngle + 360;
                }

                // For 180 to 450, this loop emits 180 to 270 and 270 to 360, then stops at a
                // difference of exactly 90. The check below emits 360 to 450.
                while (endAngle - startAngle > 90)
                {
                    float seg = startAngle + 90;
                    AppendArcCurves(centerX, centerY, halfWidth, halfHeight, startAngle, seg, unit);
                    startAngle = seg;
                }

                // A zero sweep leaves start equal to end, so nothing is appended.
                if (startAngle != endAngle)
                {
                    AppendArcCurves(centerX, centerY, halfWidth, halfHeight, startAngle, endAngle, unit);
                }
            }
            catch (Exception e)
            {
                // Any failure is rethrown as a PDFException that carries only the message. The
                // inner exception's type and stack trace are not kept.
                throw new PDFException(e.Message);
            }
        }

        internal void MoveTo(float textLocationX, float textLocationY, PDFMeasurementUnit convertUnit)
        {
            string str = "";
            try
            {
                // X becomes points plus OffsetX. Y goes through ConvertYFromUnits with PageHeight
                // and then gets OffsetY.
                textLocationX = PdfConverter.ConvertToPoints(convertUnit, textLocationX) +
                                this.OffsetX;
                textLocationY = PdfConverter.ConvertYFromUnits(convertUnit, textLocationY,
                                    this.PageHeight) + this.OffsetY;
                // The text written is " x y l", the PDF line-to operator. InvariantCulture keeps a
                // dot as the decimal separator whatever the thread culture is.
                object[] t = new object[5];
                t[0] = ' ';
                t[1] = textLocationX.ToString("", PdfConstants.InvariantCulture);
                t[2] = ' ';
                t[3] = textLocationY.ToString("", PdfConstants.InvariantCulture);
                t[4] = " l";
                str = string.Concat(t);

                this.ContentStream.Stream.Write(PdfConverter.StringToBytes(str),
                    0, str.Length);
                // LastX and LastY hold the final point values, after conversion and offsets, not
                // the caller's unit values.
                this.LastX = textLocationX;
                this.LastY = textLocationY;
            }
            catch (Exception ex)
            {
                throw new PDFException(ex.Message);
            }

        }

    }
}
