/*
 * One of the 14 standard Type 1 fonts, which PDF viewers supply themselves, so the font is a
 * single dictionary with no descriptor or embedded file. The base font name is the enum member's
 * name with '_' turned into '-' (Times_BoldItalic gives Times-BoldItalic). The text fonts use
 * WinAnsiEncoding; Symbol and ZapfDingbats keep their built-in encodings. Widths come from
 * StdFontMetrics and are looked up by the byte each character is written as in the content
 * stream.
 */
using System;
using System.Collections;

namespace Obretec.PDFOneCreate
{
    [Serializable()]
    class PDFType1Font : PDFFontBase
    {
        internal StdType1Font stdFont;
        internal PDFFontStyle Style;
        internal float size;

        public PDFType1Font(StdType1Font font, PDFFontStyle style, int size)
        {
            this.stdFont = font;
            this.Style = style;
            this.size = size;

            // PdfConstants.FontKey holds "Font", the /Type value of a font dictionary.
            Hashtable dictEntries = new Hashtable();
            dictEntries[new PDFName(PdfConstants.TypeKey)] = new PDFName(PdfConstants.FontKey);
            dictEntries[new PDFName(PdfConstants.SubtypeKey)] = new PDFName(PdfConstants.Type1Value);
            dictEntries[new PDFName(PdfConstants.BaseFontKey)] = new PDFName(font.ToString().Replace('_', '-'));
            if (font != StdType1Font.Symbol && font != StdType1Font.ZapfDingbats)
            {
                dictEntries[new PDFName(PdfConstants.EncodingKey)] = new PDFName(PdfConstants.WinAnsiEncodingValue);
            }
            FontDict = new PDFDictionary(dictEntries);
        }

        internal override void AssignObjectNumbers(PDFDocument pdfDocument)
        {
            FontDictionary.ObjectNumber = pdfDocument.objectRun++;
        }

        internal override void WriteObjects(PDFDocument pdfDocument)
        {
            pdfDocument.AddToCrossRefTable(pdfDocument.bytesWritten, FontDictionary.ObjectNumber);
            pdfDocument.bytesWritten += pdfDocument.writer.WriteObject(FontDictionary);
        }

        /// <summary>
        /// Sums the glyph widths of the text at this font's size and returns them in the given
        /// unit. Without includeEndSpaces, trailing white space is left out. Each character counts
        /// as the byte it is written as (its code modulo 256); codes below 32 count 0. Example:
        /// "Hello" in Helvetica at 12 is 2278 / 1000 * 12 = 27.336 points.
        /// </summary>
        public double GetWidth(string text, PDFMeasurementUnit unit, bool includeEndSpaces)
        {
            if (!includeEndSpaces)
            {
                text = text.TrimEnd();
            }

            int[] widths = StdFontMetrics.Widths[(int)stdFont];
            int total = 0;
            for (int i = 0; i < text.Length; i++)
            {
                int code = text[i] & 0xFF;
                if (code >= StdFontMetrics.FirstChar)
                {
                    total += widths[code - StdFontMetrics.FirstChar];
                }
            }

            return PdfConverter.ConvertFromPoints(unit, total * size / 1000f);
        }
    }
}
