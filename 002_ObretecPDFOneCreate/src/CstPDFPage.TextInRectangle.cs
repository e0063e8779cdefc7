/*
 * Converts drawing coordinates to PDF points and appends curve and clipping-rectangle operators to
 * the page's content stream. It also tests whether a name is already used in the page's name table
 * and hands rectangle text to WriteContent. Every coordinate is converted from the caller's unit,
 * with Y converted against PageHeight, then shifted by OffsetX and OffsetY. Each number is written
 * with four decimals in the invariant culture and separated by spaces.
 */
using System.IO;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Text;


namespace Obretec.PDFOneCreate
{
    public abstract partial class CstPDFPage : PDFNode
    {
        /// <summary>
        /// Writes the two control points and then the end point, followed by the "c" operator, so
        /// all six coordinates must be converted before anything is written.
        /// </summary>
        internal void WriteCurveTo(float x1, float y1, float x2, float y2, float x3, float y3, PDFMeasurementUnit unit)
        {
            string content = "";

            x3 = PdfConverter.ConvertToPoints(unit, x3) + OffsetX;
            y3 = PdfConverter.ConvertYFromUnits(unit, y3, PageHeight) + OffsetY;
            x1 = PdfConverter.ConvertToPoints(unit, x1) + OffsetX;
            y1 = PdfConverter.ConvertYFromUnits(unit, y1, PageHeight) + OffsetY;
            x2 = PdfConverter.ConvertToPoints(unit, x2) + OffsetX;
            y2 = PdfConverter.ConvertYFromUnits(unit, y2, PageHeight) + OffsetY;

            // Missing pen and brush are set to black here, so later stroke or fill code always
            // finds one.
            if (StrokePen == null)
            {
                StrokePen = new System.Drawing.Pen(Color.Black);
            }

            if (FillBrush == null)
            {
                FillBrush = new System.Drawing.SolidBrush(Color.Black);
            }

            // An existing stream gets a newline first, so this operator is kept apart from the
            // operators written before it.
            if (ContentStream == null)
            {
                ContentStream = new PDFStream();
            }
            else
            {
                ContentStream.Stream.Write(PdfConverter.StringToBytes("\n"),
                    0,
                    "\n".Length);
            }

            // For example, x1 = 1.5 and y1 = 700 after conversion produce " 1.5000 700.0000".
            content = " "
                      + x1.ToString("0.0000", PdfConstants.InvariantCulture)
                      + " "
                      + y1.ToString("0.0000", PdfConstants.InvariantCulture);
            ContentStream.Stream.Write(PdfConverter.StringToBytes(content), 0, content.Length);

            content = " "
                      + x2.ToString("0.0000", PdfConstants.InvariantCulture)
                      + " "
                      + y2.ToString("0.0000", PdfConstants.InvariantCulture);
            ContentStream.Stream.Write(PdfConverter.StringToBytes(content), 0, content.Length);

            content = " "
                      + x3.ToString("0.0000", PdfConstants.InvariantCulture)
                      + " "
                      + y3.ToString("0.0000", PdfConstants.InvariantCulture);
            ContentStream.Stream.Write(PdfConverter.StringToBytes(content), 0, content.Length);

            content = " c";
            ContentStream.Stream.Write(PdfConverter.StringToBytes(content), 0, content.Length);

            // The end point is kept in points, with the offset included, so the next path segment
            // starts where this curve ended.
            LastX = x3;
            LastY = y3;
        }

        /// <summary>
        /// Writes nothing unless IsClipped is set. ContentStream is used without a null check, so
        /// it must already exist.
        /// </summary>
        internal void WriteTransform()
        {
            if (IsClipped)
            {
                float left = MarginLeft;
                // For example, PageHeight 792, BorderTop 36 and BorderLeft 0 give a top of 756.
                float top = PageHeight - BorderTop - BorderLeft;
                float width = PageWidth - MarginLeft - RightMargin;
                float height =
                    PageHeight - BorderTop - BottomMargin - FooterGap - BorderLeft;

                // The height is written as a negative number, so the rectangle runs down from top
                // in PDF's bottom-up coordinate space.
                string content = string.Concat(" ",
                    StringDecoder.StringDecryptor.Decrypt("", 1362846772),
                    " ",
                    left.ToString("0.0000", PdfConstants.InvariantCulture),
                    " ",
                    top.ToString("0.0000", PdfConstants.InvariantCulture),
                    " ",
                    width.ToString("0.0000", PdfConstants.InvariantCulture),
                    " ",
                    (-height).ToString("0.0000", PdfConstants.InvariantCulture),
                    " re");
                ContentStream.Stream.Write(PdfConverter.StringToBytes(content),
                    0,
                    content.Length);
            }
        }

        /// <summary>
        /// Returns false when resourceName is already a key in the dictionary found under a fixed
        /// name table entry. It returns true when the name is absent or when that entry is missing.
        /// </summary>
        bool HasResource(string resourceName)
        {
            bool isFree = true;

            PDFObject xObjects =
                (PDFObject)
                NameTable[
                    new PDFName(StringDecoder.StringDecryptor.Decrypt("MIL00JD3Bly4OElM", 1339834361))];
            if (xObjects != null)
            {
                // An indirect reference is resolved through the document reader first, because the
                // cast to PDFDictionary below needs the actual object.
                if (xObjects is XRefEntry)
                {
                    xObjects = Document.reader.ResolveObject(xObjects);
                }

                if (((PDFDictionary)xObjects).dict[new PDFName(resourceName)] != null)
                {
                    return false;
                }
            }

            return isFree;
        }

        /// <summary>
        /// Passes straight through to WriteContent with fixed flags and a zero value, and writes
        /// into ContentStream.Stream, so ContentStream must not be null.
        /// </summary>
        internal void DrawTextInRectangle(string text,
            System.Drawing.RectangleF bounds,
            System.Drawing.RectangleF clipBounds,
            PDFMeasurementUnit unit,
            Rotation rotation)
        {
            WriteContent(text,
                bounds,
                true,
                clipBounds,
                rotation,
                unit,
                0,
                true, false,
                ContentStream.Stream);
        }
    }

}
