/*
 * Maps each System.Drawing.Printing.PaperKind to a page height in millimetres and passes it
 * through PdfConverter, and turns a string into a fresh PDFStream. GetPaperHeight and
 * CreateTextStream are static and keep no state, so they can be called in any order and from any
 * page. GetPaperHeight works in two steps: a switch picks a millimetre value, and a single
 * conversion at the end turns it into the output unit. OnDocumentAttached has an empty body here,
 * so a derived page type decides whether anything happens when the page joins a PDFDocument.
 */
namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Represents a PDF page in a PDF document
	/// </summary>
	public abstract partial class CstPDFPage : PDFNode
	{
		#region Methods

		/// <summary>Called when the page is attached to a document</summary>
		internal virtual void OnDocumentAttached(PDFDocument pobjDocument)
		{
		}

		/// <summary>Returns a stream with the specified text</summary>
		private static PDFStream CreateTextStream(string pstrText)
		{
			// A new PDFStream is made on every call, so each caller owns its own stream and no
			// text is shared between calls.
			PDFStream lobjDataStream = new PDFStream();
			// The text goes through PdfConverter.StringToBytes, and the write starts at offset 0
			// with a count equal to the character count of pstrText. For example, "BT" writes 2
			// bytes. An empty string writes nothing and returns an empty stream. A null pstrText
			// ends in an exception, at the latest when pstrText.Length is read.
			lobjDataStream.Stream.Write(
				PdfConverter.StringToBytes(pstrText), 0,
				pstrText.Length);
			// The stream is returned just as the write left it, and the position is not moved back
			// here.
			return lobjDataStream;
		}

		/// <summary>Returns the full page height of the specified type of paper.</summary>
		internal static float GetPaperHeight(System.Drawing.Printing.PaperKind penmPaperType)
		{
			// -1 marks "no known height". Any kind the switch does not give a real value to keeps
			// or gets this marker, and the marker still goes through the same conversion at the
			// end.
			float lsngSizeInMM = -1;
			// Each case sets only lsngSizeInMM and then breaks, so the one conversion after the
			// switch serves every paper kind. A new kind is added as one more case with its height
			// in millimetres.
			switch(penmPaperType)
			{
				// Custom has no fixed size, so it breaks without setting a value and keeps the -1
				// marker.
				case System.Drawing.Printing.PaperKind.Custom:
					break;
				// US sizes are inches times 25.4. Letter is 11 in, and 11 × 25.4 = 279.4 mm.
				case System.Drawing.Printing.PaperKind.Letter:
					lsngSizeInMM = 279.4f;
					break;
				case System.Drawing.Printing.PaperKind.LetterSmall:
					lsngSizeInMM = 279.4f;
					break;
				case System.Drawing.Printing.PaperKind.Tabloid:
					lsngSizeInMM = 431.8f;
					break;
				// Ledger gets the 11 in height, the same as Letter, while Tabloid and
				// Standard11x17 get the 17 in side of 431.8 mm.
				case System.Drawing.Printing.PaperKind.Ledger:
					lsngSizeInMM = 279.4f;
					break;
				// Legal is 14 in, and 14 × 25.4 = 355.6 mm. Standard10x14 uses the same height.
				case System.Drawing.Printing.PaperKind.Legal:
					lsngSizeInMM = 355.6f;
					break;
				case System.Drawing.Printing.PaperKind.Statement:
					lsngSizeInMM = 215.9f;
					break;
				case System.Drawing.Printing.PaperKind.Executive:
					lsngSizeInMM = 266.7f;
					break;
				case System.Drawing.Printing.PaperKind.A3:
					lsngSizeInMM = 420;
					break;
				// ISO A sizes use their long side as the height here. A4 is 297 mm, A3 is 420 mm
				// and A5 is 210 mm.
				case System.Drawing.Printing.PaperKind.A4:
					lsngSizeInMM = 297;
					break;
				case System.Drawing.Printing.PaperKind.A4Small:
					lsngSizeInMM = 297;
					break;
				case System.Drawing.Printing.PaperKind.A5:
					lsngSizeInMM = 210;
					break;
				case System.Drawing.Printing.PaperKind.B4:
					lsngSizeInMM = 353;
					break;
				case System.Drawing.Printing.PaperKind.B5:
					lsngSizeInMM = 250;
					break;
				case System.Drawing.Printing.PaperKind.Folio:
					lsngSizeInMM = 330.2f;
					break;
				case System.Drawing.Printing.PaperKind.Quarto:
					lsngSizeInMM = 275;
					break;
				case System.Drawing.Printing.PaperKind.Standard10x14:
					lsngSizeInMM = 355.6f;
					break;
				case System.Drawing.Printing.PaperKind.Standard11x17:
					lsngSizeInMM = 431.8f;
					break;
				case System.Drawing.Printing.PaperKind.Note:
					lsngSizeInMM = 279.4f;
					break;
				case System.Drawing.Printing.PaperKind.Number9Envelope:
					// Envelope heights can fall between whole tenths. 225.425 mm is 8.875 in ×
					// 25.4, so the float literals carry three decimals.
					lsngSizeInMM = 225.425f;
					break;
				case System.Drawing.Printing.PaperKind.Number10Envelope:
					lsngSizeInMM = 241.3f;
					break;
				case System.Drawing.Printing.PaperKind.Number11Envelope:
					lsngSizeInMM = 263.525f;
					break;
				case System.Drawing.Printing.PaperKind.Number12Envelope:
					lsngSizeInMM = 279.4f;
					break;
				case System.Drawing.Printing.PaperKind.Number14Envelope:
					lsngSizeInMM = 292.1f;
					break;
				case System.Drawing.Printing.PaperKind.CSheet:
					lsngSizeInMM = 558.8F;
					break;
				case System.Drawing.Printing.PaperKind.DSheet:
					lsngSizeInMM = 863.6F;
					break;
				case System.Drawing.Printing.PaperKind.ESheet:
					lsngSizeInMM = 1117.6F;
					break;
				case System.Drawing.Printing.PaperKind.DLEnvelope:
					lsngSizeInMM = 220;
					break;
				case System.Drawing.Printing.PaperKind.C5Envelope:
					lsngSizeInMM = 229;
					break;
				case System.Drawing.Printing.PaperKind.C3Envelope:
					lsngSizeInMM = 458;
					break;
				case System.Drawing.Printing.PaperKind.C4Envelope:
					lsngSizeInMM = 324;
					break;
				case System.Drawing.Printing.PaperKind.C6Envelope:
					lsngSizeInMM = 162;
					break;
				case System.Drawing.Printing.PaperKind.C65Envelope:
					lsngSizeInMM = 229;
					break;
				case System.Drawing.Printing.PaperKind.B4Envelope:
					lsngSizeInMM = 353;
					break;
				case System.Drawing.Printing.PaperKind.B5Envelope:
					lsngSizeInMM = 250;
					break;
				case System.Drawing.Printing.PaperKind.B6Envelope:
					lsngSizeInMM = 125;
					break;
				case System.Drawing.Printing.PaperKind.ItalyEnvelope:
					lsngSizeInMM = 230;
					break;
				case System.Drawing.Printing.PaperKind.MonarchEnvelope:
					lsngSizeInMM = 190.5f;
					break;
				case System.Drawing.Printing.PaperKind.PersonalEnvelope:
					lsngSizeInMM = 165.1f;
					break;
				case System.Drawing.Printing.PaperKind.USStandardFanfold:
					lsngSizeInMM = 279.4f;
					break;
				case System.Drawing.Printing.PaperKind.GermanStandardFanfold:
					lsngSizeInMM = 304.8f;
					break;
				case System.Drawing.Printing.PaperKind.GermanLegalFanfold:
					lsngSizeInMM = 330.2f;
					break;
				case System.Drawing.Printing.PaperKind.IsoB4:
					lsngSizeInMM = 353;
					break;
				// JapanesePostcard and JapaneseDoublePostcard further down both return 148 mm. The
				// two kinds differ only in width, which this method does not give.
				case System.Drawing.Printing.PaperKind.JapanesePostcard:
					lsngSizeInMM = 148;
					break;
				// The Standard9x11, 10x11, 15x11 and 12x11 kinds all share the 11 in height of
				// 279.4 mm, because only the first number of each name changes.
				case System.Drawing.Printing.PaperKind.Standard9x11:
					lsngSizeInMM = 279.4f;
					break;
				case System.Drawing.Printing.PaperKind.Standard10x11:
					lsngSizeInMM = 279.4f;
					break;
				case System.Drawing.Printing.PaperKind.Standard15x11:
					lsngSizeInMM = 279.4f;
					break;
				case System.Drawing.Printing.PaperKind.InviteEnvelope:
					lsngSizeInMM = 220;
					break;
				case System.Drawing.Printing.PaperKind.LetterExtra:
					lsngSizeInMM = 304.8f;
					break;
				case System.Drawing.Printing.PaperKind.LegalExtra:
					lsngSizeInMM = 381f;
					break;
				case System.Drawing.Printing.PaperKind.TabloidExtra:
					lsngSizeInMM = 457.2f;
					break;
				case System.Drawing.Printing.PaperKind.A4Extra:
					lsngSizeInMM = 322;
					break;
				// Transverse kinds return the same height as their plain kind. LetterTransverse
				// gives 279.4 like Letter, and A4Transverse gives 297 like A4.
				case System.Drawing.Printing.PaperKind.LetterTransverse:
					lsngSizeInMM = 279.4f;
					break;
				case System.Drawing.Printing.PaperKind.A4Transverse:
					lsngSizeInMM = 297;
					break;
				case System.Drawing.Printing.PaperKind.LetterExtraTransverse:
					lsngSizeInMM = 304.8f;
					break;
				case System.Drawing.Printing.PaperKind.APlus:
					lsngSizeInMM = 356;
					break;
				case System.Drawing.Printing.PaperKind.BPlus:
					lsngSizeInMM = 487;
					break;
				case System.Drawing.Printing.PaperKind.LetterPlus:
					lsngSizeInMM = 322.326f;
					break;
				case System.Drawing.Printing.PaperKind.A4Plus:
					lsngSizeInMM = 330;
					break;
				case System.Drawing.Printing.PaperKind.A5Transverse:
					lsngSizeInMM = 210;
					break;
				case System.Drawing.Printing.PaperKind.B5Transverse:
					lsngSizeInMM = 257;
					break;
				case System.Drawing.Printing.PaperKind.A3Extra:
					lsngSizeInMM = 445;
					break;
				case System.Drawing.Printing.PaperKind.A5Extra:
					lsngSizeInMM = 235;
					break;
				case System.Drawing.Printing.PaperKind.B5Extra:
					lsngSizeInMM = 276;
					break;
				case System.Drawing.Printing.PaperKind.A2:
					lsngSizeInMM = 594;
					break;
				case System.Drawing.Printing.PaperKind.A3Transverse:
					lsngSizeInMM = 420;
					break;
				case System.Drawing.Printing.PaperKind.A3ExtraTransverse:
					lsngSizeInMM = 445;
					break;
				case System.Drawing.Printing.PaperKind.JapaneseDoublePostcard:
					lsngSizeInMM = 148;
					break;
				case System.Drawing.Printing.PaperKind.A6:
					lsngSizeInMM = 148;
					break;
				// These Japanese envelope kinds are set to -1 on purpose, so they take the same
				// "no height" path as Custom and the default case.
				case System.Drawing.Printing.PaperKind.JapaneseEnvelopeKakuNumber2:
					lsngSizeInMM = -1;
					break;
				case System.Drawing.Printing.PaperKind.JapaneseEnvelopeKakuNumber3:
					lsngSizeInMM = -1;
					break;
				case System.Drawing.Printing.PaperKind.JapaneseEnvelopeChouNumber3:
					lsngSizeInMM = -1;
					break;
				case System.Drawing.Printing.PaperKind.JapaneseEnvelopeChouNumber4:
					lsngSizeInMM = -1;
					break;
				// Rotated kinds return the other side of the sheet. LetterRotated gives 215.9 mm,
				// which is 8.5 in × 25.4, instead of 279.4. A4Rotated gives 210 instead of 297,
				// and A3Rotated gives 297 instead of 420.
				case System.Drawing.Printing.PaperKind.LetterRotated:
					lsngSizeInMM = 215.9f;
					break;
				case System.Drawing.Printing.PaperKind.A3Rotated:
					lsngSizeInMM = 297;
					break;
				case System.Drawing.Printing.PaperKind.A4Rotated:
					lsngSizeInMM = 210;
					break;
				case System.Drawing.Printing.PaperKind.A5Rotated:
					lsngSizeInMM = 148;
					break;
				case System.Drawing.Printing.PaperKind.B4JisRotated:
					lsngSizeInMM = 257;
					break;
				case System.Drawing.Printing.PaperKind.B5JisRotated:
					lsngSizeInMM = 182;
					break;
				// Rotated Japanese postcards return their short side. JapanesePostcardRotated
				// gives 100 mm and JapaneseDoublePostcardRotated gives 200 mm, the side that is
				// doubled.
				case System.Drawing.Printing.PaperKind.JapanesePostcardRotated:
					lsngSizeInMM = 100;
					break;
				case System.Drawing.Printing.PaperKind.JapaneseDoublePostcardRotated:
					lsngSizeInMM = 200;
					break;
				case System.Drawing.Printing.PaperKind.A6Rotated:
					lsngSizeInMM = 105;
					break;
				case System.Drawing.Printing.PaperKind.JapaneseEnvelopeKakuNumber2Rotated:
					lsngSizeInMM = -1;
					break;
				case System.Drawing.Printing.PaperKind.JapaneseEnvelopeKakuNumber3Rotated:
					lsngSizeInMM = -1;
					break;
				case System.Drawing.Printing.PaperKind.JapaneseEnvelopeChouNumber3Rotated:
					lsngSizeInMM = -1;
					break;
				case System.Drawing.Printing.PaperKind.JapaneseEnvelopeChouNumber4Rotated:
					lsngSizeInMM = -1;
					break;
				case System.Drawing.Printing.PaperKind.B6Jis:
					lsngSizeInMM = 182;
					break;
				case System.Drawing.Printing.PaperKind.B6JisRotated:
					lsngSizeInMM = 128;
					break;
				case System.Drawing.Printing.PaperKind.Standard12x11:
					lsngSizeInMM = 279.4f;
					break;
				case System.Drawing.Printing.PaperKind.JapaneseEnvelopeYouNumber4:
					lsngSizeInMM = -1;
					break;
				case System.Drawing.Printing.PaperKind.JapaneseEnvelopeYouNumber4Rotated:
					lsngSizeInMM = -1;
					break;
				// The Prc kinds set whole millimetre values, so no inch conversion is involved for
				// them.
				case System.Drawing.Printing.PaperKind.Prc16K:
					lsngSizeInMM = 215;
					break;
				case System.Drawing.Printing.PaperKind.Prc32K:
					lsngSizeInMM = 151;
					break;
				case System.Drawing.Printing.PaperKind.Prc32KBig:
					lsngSizeInMM = 151;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber1:
					lsngSizeInMM = 165;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber2:
					lsngSizeInMM = 176;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber3:
					lsngSizeInMM = 176;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber4:
					lsngSizeInMM = 208;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber5:
					lsngSizeInMM = 220;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber6:
					lsngSizeInMM = 230;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber7:
					lsngSizeInMM = 230;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber8:
					lsngSizeInMM = 309;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber9:
					lsngSizeInMM = 324;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber10:
					lsngSizeInMM = 458;
					break;
				// The first three Prc rotated kinds repeat the values of their unrotated kinds:
				// 215 and 151. The rotated Prc envelope kinds below give different, smaller
				// values.
				case System.Drawing.Printing.PaperKind.Prc16KRotated:
					lsngSizeInMM = 215;
					break;
				case System.Drawing.Printing.PaperKind.Prc32KRotated:
					lsngSizeInMM = 151;
					break;
				case System.Drawing.Printing.PaperKind.Prc32KBigRotated:
					lsngSizeInMM = 151;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber1Rotated:
					lsngSizeInMM = 102;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber2Rotated:
					lsngSizeInMM = 102;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber3Rotated:
					lsngSizeInMM = 125;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber4Rotated:
					lsngSizeInMM = 110;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber5Rotated:
					lsngSizeInMM = 110;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber6Rotated:
					lsngSizeInMM = 120;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber7Rotated:
					lsngSizeInMM = 160;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber8Rotated:
					lsngSizeInMM = 120;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber9Rotated:
					lsngSizeInMM = 229;
					break;
				case System.Drawing.Printing.PaperKind.PrcEnvelopeNumber10Rotated:
					lsngSizeInMM = 324;
					break;
				// Any PaperKind value not listed above, including numbers outside the enum, falls
				// here and gets the same -1 marker as Custom.
				default:
					lsngSizeInMM = -1;
					break;
			}
			// Every result, including the -1 marker, is converted from
			// PDFMeasurementUnit.Millimeters in this one place. For example, A4 enters the
			// conversion as 297. For Custom, the listed Japanese envelopes and the default case,
			// callers receive the converted form of -1 rather than an exception.
			return PdfConverter.ConvertToPoints(
				PDFMeasurementUnit.Millimeters, lsngSizeInMM);
		}
		#endregion
	}
}
