/*
 * Writes one curve segment into the page content stream. The start point and two further points
 * are converted from the measurement unit to points, shifted by OffsetX and OffsetY and, with
 * clipping on, by MarginLeft and the border values. They are then written with one fixed token
 * after the start point and another after the last point. BuildDrawCommand applies brush, pen and
 * style before the numbers, a paint operator follows according to the flags, and
 * WriteOperatorSetup and WriteOperatorPrefix bracket all output.
 */
using System;
using System.IO;
using System.Drawing;
using DevelopDotNet.Compression;

namespace Obretec.PDFOneCreate
{
	public abstract partial class CstPDFPage : PDFNode
	{
		internal void DrawCurve(float x1, float y1, float x2, float y2, float x3, float y3, bool fill, bool stroke, SolidBrush fillBrush, Pen strokePen, PDFMeasurementUnit unit)
		{
			try
			{
				WriteOperatorSetup();

				string str = "";

				if (IsClipped)
				{
					// With clipping on, only the start point is tested, so a curve whose later
					// points pass the margins is still written. A dropped curve still calls
					// WriteOperatorPrefix before returning.
					if (PdfConverter.ConvertToPoints(unit, x1) + MarginLeft > PageWidth - RightMargin)
						{ WriteOperatorPrefix(); return; }

					if (PdfConverter.ConvertToPoints(unit, y1) + BorderTop + BorderLeft > PageHeight - BottomMargin)
						{ WriteOperatorPrefix(); return; }
				}

				x1 = PdfConverter.ConvertToPoints(unit, x1) + OffsetX;
				y1 = PdfConverter.ConvertYFromUnits(unit, y1, PageHeight) + OffsetY;
				x3 = PdfConverter.ConvertToPoints(unit, x3) + OffsetX;
				y3 = PdfConverter.ConvertYFromUnits(unit, y3, PageHeight) + OffsetY;
				x2 = PdfConverter.ConvertToPoints(unit, x2) + OffsetX;
				y2 = PdfConverter.ConvertYFromUnits(unit, y2, PageHeight) + OffsetY;

				if (IsClipped)
				{
					x1 += MarginLeft;
					y1 -= BorderTop + BorderLeft;
					x3 += MarginLeft;
					y3 -= BorderTop + BorderLeft;
					x2 += MarginLeft;
					y2 -= BorderTop + BorderLeft;
					WriteTransform();
				}

				BuildDrawCommand(fill, stroke, fillBrush, strokePen, Style);

				str = "" + ' ' + x1.ToString(StringDecoder.StringDecryptor.Decrypt("", 2055321852), PdfConstants.InvariantCulture)
					+ ' ' + y1.ToString(StringDecoder.StringDecryptor.Decrypt("", 1985790609), PdfConstants.InvariantCulture);
				str += ' ' + StringDecoder.StringDecryptor.Decrypt("", 1054734556);

				str += "" + ' ' + x2.ToString(StringDecoder.StringDecryptor.Decrypt("", 409811557), PdfConstants.InvariantCulture)
					+ ' ' + y2.ToString(StringDecoder.StringDecryptor.Decrypt("", 2098750109), PdfConstants.InvariantCulture);

				str += "" + ' ' + x3.ToString(StringDecoder.StringDecryptor.Decrypt("", 1321008856), PdfConstants.InvariantCulture)
					+ ' ' + y3.ToString(StringDecoder.StringDecryptor.Decrypt("", 1798065701), PdfConstants.InvariantCulture)
					+ ' ' + StringDecoder.StringDecryptor.Decrypt("", 806074620);

				ContentStream.Stream.Write(PdfConverter.StringToBytes(str), 0, str.Length);

				// With both flags false the path is written but no paint operator follows.
				if (fill && stroke)
				{
					str = "" + ' ' + StringDecoder.StringDecryptor.Decrypt("", 309572237);

					ContentStream.Stream.Write(PdfConverter.StringToBytes(str), 0, str.Length);
				}
				else if (fill)
				{
					str = "" + ' ' + StringDecoder.StringDecryptor.Decrypt("", 555871946);

					ContentStream.Stream.Write(PdfConverter.StringToBytes(str), 0, str.Length);
				}
				else if (stroke)
				{
					str = "" + ' ' + StringDecoder.StringDecryptor.Decrypt("", 806669267);

					ContentStream.Stream.Write(PdfConverter.StringToBytes(str), 0, str.Length);
				}

				WriteOperatorPrefix();

				// LastX and LastY are left at the end point in converted, shifted points, unlike
				// DrawEllipseBounds, which stores unit values.
				LastX = x3;
				LastY = y3;
			}
			catch(Exception exception)
			{
				throw new PDFException(exception.Message);
			}
		}
	}
}
