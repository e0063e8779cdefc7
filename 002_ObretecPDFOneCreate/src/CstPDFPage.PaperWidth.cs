/*
 * Maps a System.Drawing.Printing PaperKind to a paper width and holds a helper that approximates
 * one span of an elliptical arc with a single cubic Bezier curve. GetPaperWidth is static and
 * shares no state; its switch only picks a millimetre value, and one conversion to points at the
 * end serves every case. AppendArcCurves turns its two degree angles into radians, works out the
 * control-point length, and hands start control, end control and end point to WriteCurveTo in the
 * caller's unit.
 */
using System;
using System.Drawing.Printing;


namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Base class for content PDF pages
	/// </summary>
	abstract public partial class CstPDFPage : PDFNode
	{ 
		/// <summary>
		/// Returns the width of the given paper size in points, or the converted value of -1 if unknown.
		/// </summary>
		internal static float GetPaperWidth(PaperKind ps)
		{
			// Holds the width in millimetres for every branch; nothing is converted until the
			// single return.
			float re;
			// Rotated and transverse kinds take the long side as width, so A4 gives 210 while
			// A4Rotated gives 297, matching A3.
			switch ( ps )
			{
			case PaperKind.USStandardFanfold:
				re = 377.82498f;
				break;
			case PaperKind.TabloidExtra:
				re = 296.926f;
				break;
			case PaperKind.Tabloid:
			case PaperKind.Standard11x17:
			case PaperKind.Standard12x11:
			case PaperKind.LetterRotated:
				re = 279.4f;
				break;
			case PaperKind.Statement:
				re = 139.7f;
				break;
			case PaperKind.Standard9x11:
				re = 228.59999f;
				break;
			case PaperKind.Standard10x14:
			case PaperKind.Standard10x11:
				re = 254;
				break;
			case PaperKind.Standard15x11:
				re = 381;
				break;
			case PaperKind.Quarto:
				re = 215;
				break;
			case PaperKind.Prc16K:
			case PaperKind.Prc16KRotated:
				re = 146;
				break;
			case PaperKind.Prc32K:
			case PaperKind.Prc32KBig:
			case PaperKind.Prc32KRotated:
			case PaperKind.Prc32KBigRotated:
				re = 97;
				break;
			case PaperKind.PrcEnvelopeNumber1:
			case PaperKind.PrcEnvelopeNumber2:
				re = 102;
				break;
			case PaperKind.PrcEnvelopeNumber3:
				re = 125;
				break;
			case PaperKind.PrcEnvelopeNumber6:
			case PaperKind.PrcEnvelopeNumber8:
				re = 120;
				break;
			case PaperKind.PrcEnvelopeNumber7:
				re = 160;
				break;
			case PaperKind.PrcEnvelopeNumber9:
			case PaperKind.C4Envelope:
				re = 229;
				break;
			case PaperKind.PrcEnvelopeNumber10:
			case PaperKind.PrcEnvelopeNumber9Rotated:
			case PaperKind.C3Envelope:
				re = 324;
				break;
			case PaperKind.PrcEnvelopeNumber1Rotated:
				re = 165;
				break;
			case PaperKind.PrcEnvelopeNumber4Rotated:
				re = 208;
				break;
			case PaperKind.PrcEnvelopeNumber5Rotated:
			case PaperKind.InviteEnvelope:
				re = 220;
				break;
			case PaperKind.PrcEnvelopeNumber6Rotated:
			case PaperKind.PrcEnvelopeNumber7Rotated:
				re = 230;
				break;
			case PaperKind.PrcEnvelopeNumber8Rotated:
				re = 309;
				break;
			case PaperKind.PrcEnvelopeNumber10Rotated:
				re = 458;
				break;
			case PaperKind.Note:
			case PaperKind.Letter:
			case PaperKind.LetterSmall:
			case PaperKind.Legal:
			case PaperKind.Folio:
			case PaperKind.GermanStandardFanfold:
			case PaperKind.GermanLegalFanfold:
			case PaperKind.LetterPlus:
				re = 215.9f;
				break;
			case PaperKind.Number9Envelope:
				re = 98.424995f;
				break;
			case PaperKind.Number10Envelope:
				re = 104.775f;
				break;
			case PaperKind.Number11Envelope:
				re = 114.299995f;
				break;
			case PaperKind.Number12Envelope:
				re = 120.65f;
				break;
			case PaperKind.Number14Envelope:
				re = 127;
				break;
			case PaperKind.CSheet:
			case PaperKind.Ledger:
				re = 431.8f;
				break;
			case PaperKind.DSheet:
				re = 558.8f;
				break;
			case PaperKind.ESheet:
				re = 863.6f;
				break;
			case PaperKind.DLEnvelope:
			case PaperKind.ItalyEnvelope:
			case PaperKind.PrcEnvelopeNumber4:
			case PaperKind.PrcEnvelopeNumber5:
				re = 110;
				break;
			case PaperKind.C5Envelope:
				re = 162;
				break;
			case PaperKind.C6Envelope:
			case PaperKind.C65Envelope:
				re = 114;
				break;
			case PaperKind.B4:
			case PaperKind.B4Envelope:
			case PaperKind.IsoB4:
				re = 250;
				break;
			case PaperKind.B5:
			case PaperKind.B5Envelope:
			case PaperKind.B6Envelope:
			case PaperKind.PrcEnvelopeNumber2Rotated:
			case PaperKind.PrcEnvelopeNumber3Rotated:
				re = 176f;
				break;
			case PaperKind.B6Jis:
				re = 128;
				break;
			case PaperKind.B5Transverse:
			case PaperKind.B6JisRotated:
				re = 182;
				break;
			case PaperKind.B5Extra:
				re = 201;
				break;
			case PaperKind.B4JisRotated:
				re = 364;
				break;
			case PaperKind.B5JisRotated:
				re = 257;
				break;
			case PaperKind.A2:
			case PaperKind.A3Rotated:
				re = 420;
				break;
			case PaperKind.MonarchEnvelope:
				re = 98.425f;
				break;
			case PaperKind.PersonalEnvelope:
				re = 92.075f;
				break;
			case PaperKind.LetterTransverse:
				re = 210.185f;
				break;
			case PaperKind.JapanesePostcard:
				re = 100;
				break;
			case PaperKind.JapaneseDoublePostcard:
				re = 200;
				break;
			case PaperKind.A6:
				re = 105;
				break;
			case PaperKind.Executive:
				re = 184.15f;
				break;
			case PaperKind.LetterExtra:
			case PaperKind.LetterExtraTransverse:
			case PaperKind.LegalExtra:
				re = 235.585f;
				break;
			case PaperKind.A3:
			case PaperKind.A3Transverse: 
			case PaperKind.A4Rotated:
				re = 297f;
				break;
			case PaperKind.A4:
			case PaperKind.A4Small:
			case PaperKind.A4Transverse:
			case PaperKind.A4Plus:
			case PaperKind.A5Rotated:
				re = 210;
				break;
			case PaperKind.A4Extra:
				re = 236;
				break;
			case PaperKind.A5:
			case PaperKind.A5Transverse:
			case PaperKind.A6Rotated:
			case PaperKind.JapanesePostcardRotated:
			case PaperKind.JapaneseDoublePostcardRotated:
				re = 148;
				break;
			case PaperKind.A5Extra:
				re = 174;
				break;
			case PaperKind.A3Extra:
			case PaperKind.A3ExtraTransverse :
				re = 322;
				break;
			case PaperKind.APlus:
				re = 227;
				break;
			case PaperKind.BPlus:
				re = 305;
				break;
			case PaperKind.JapaneseEnvelopeKakuNumber2:
			case PaperKind.JapaneseEnvelopeKakuNumber3:
			case PaperKind.JapaneseEnvelopeChouNumber3:
			case PaperKind.JapaneseEnvelopeChouNumber4:
			case PaperKind.JapaneseEnvelopeKakuNumber2Rotated:
			case PaperKind.JapaneseEnvelopeKakuNumber3Rotated:
			case PaperKind.JapaneseEnvelopeChouNumber3Rotated:
			case PaperKind.JapaneseEnvelopeChouNumber4Rotated:
			case PaperKind.JapaneseEnvelopeYouNumber4:
			case PaperKind.JapaneseEnvelopeYouNumber4Rotated:
				// Kinds with no width in this table fall through to the same -1 sentinel as Custom
				// and default.
				re = -1;
				break;
			case PaperKind.Custom:
				re = -1;
				break;
			default:
				re = -1;
				break;
			}
			// The -1 sentinel passes through this conversion too, so a caller checking for an
			// unknown paper kind must compare against the converted value of -1, not against -1
			// itself.
			return PdfConverter.ConvertToPoints(PDFMeasurementUnit.Millimeters, re);
		}

		/// <summary>
		/// Appends the Bezier curve segment of an elliptical arc between two angles.
		/// </summary>
		/// <param name="x"></param>
		/// <param name="y"></param>
		/// <param name="radiusX"></param>
		/// <param name="radiusY"></param>
		/// <param name="angle"></param>
		/// <param name="angle2"></param>
		/// <param name="nu"></param>
		private void AppendArcCurves(float x, float y, float radiusX, float radiusY, float angle, float angle2, PDFMeasurementUnit nu )
		{
			// Subtracting from 360 before the degree-to-radian factor mirrors the angle, so the
			// arc runs with the sign of the input reversed, for example 30 degrees becomes 330
			// degrees.
			float start = (float) ((360 - angle) * 0.017453292519943295); /* 2 Pie/360 (1/57.29578 Degree)*/
			float b, m, n, r;
			b = (float) ((360 - angle2) * 0.017453292519943295);		
			// This is 4/3·tan(span/4), the standard handle length for a Bezier arc on a unit
			// circle; for a 90-degree span, (1 - cos 45°)/sin 45° ≈ 0.4142, times 4/3 ≈ 0.5523.
			r = (float) (4.0 / 3 * (1 - Math.Cos((b - start) / 2)) / Math.Sin((b - start) / 2));
			// m, n hold the sines and k, i the cosines of the start and end angles; they are
			// reused for both control points and the end point.
			m = (float) Math.Sin(start);
			n = (float) Math.Sin(b);
			float k = (float) Math.Cos(start);
			float i = (float) Math.Cos(b);
			// Each point is subtracted from the centre (x, y), so the arc is reflected through the
			// centre. The first control point moves from the start point along its tangent by r,
			// the second moves back from the end point by r. No move-to is written here, so the
			// stream's current point must already be the arc start, x - radiusX·cos(start), y -
			// radiusY·sin(start).
			WriteCurveTo(x - radiusX * (k - r * m) , y - radiusY * (m + r * k) , 
					x - radiusX * (i + r * n) , y - radiusY * (n - r * i) , 
					x - radiusX * i , y - radiusY * n , nu);
		}

	}

}
