/*
 * Writes one block of text into the page content stream as a single string of PDF operators.
 * WrapTextInto first splits the text into lines. Colour and rendering settings come next, then the
 * first line is placed at absolute page coordinates, converting the rectangle's top-left corner
 * into PDF's bottom-up space with PageHeight, OffsetX and OffsetY. Each later line is placed
 * relative to the one before it through the shared LastX and LastY fields. Underline segments are
 * gathered separately and appended after the text, with the same rotation matrix when there is
 * one. Finally the text cursor fields are advanced and the font is recorded in GroupDictionary,
 * where an existing TrueType entry is kept or replaced according to its embed level.
 */
using System;
using System.Collections;
using System.Text;
using System.IO;
using System.Drawing;
using System.Drawing.Drawing2D;
namespace Obretec.PDFOneCreate
{
	public abstract partial class CstPDFPage : PDFNode
	{
		internal void DrawFormattedText(string strText,RectangleF rectRectangle,PDFFont font,PDFTextFormatter textFormatter,PDFMeasurementUnit measurementUnit,Pen pen,SolidBrush solidBrush,float rotateAngle,Stream contentStrm)
		{
			// The whole operator sequence is built here and written to contentStrm in one call
			// near the end, so an early return leaves the stream untouched.
			System.Text.StringBuilder strMain = new System.Text.StringBuilder();
			string underlineOps = "";
			StringBuilder matrixOps = new StringBuilder();
			float alignOffset = 0;
			float textXPos = 0, textYPos = 0;
			float lineX1 = 0, lineY1 = 0, lineX2 = 0, lineY2 = 0;
			double translateX = 0, translateY = 0;
			ArrayList lines = new ArrayList();
			bool underline;

			// A null formatter is replaced by a default one. It still has to exist before the
			// empty-text check, because the indent clamp below reads it.
			if (textFormatter == null)
				textFormatter = new PDFTextFormatter();

			PDFAlignment Alignment = textFormatter.Alignment;
			// The negated comparison also catches NaN, not just negative values. The clamped value
			// is written back into the caller's formatter.
			if (!(textFormatter.FirstLinePosition >= 0))
				textFormatter.FirstLinePosition = 0;
			float firstLineIndent = PdfConverter.ConvertToPoints(measurementUnit, textFormatter.FirstLinePosition);

			// Null or empty text returns before anything is emitted, so the font is not registered
			// in GroupDictionary either.
			if (strText == null || strText.Length == 0) 
				return;

			if (font == null)
				font = new PDFFont(StdType1Font.Helvetica, 8);

			// For a TrueType font the underline flag comes from its System.Drawing font. For a
			// Type1 font it is tested as a bit in the style flags.
			if (font.trueTypeFont)
				underline = font.ttFont.ttFont.Underline;
			else
				underline = (font.type1Font.Style & PDFFontStyle.Underline) > 0;

			// WrapTextInto fills lines with one string per output line, taking the rectangle and
			// first-line indent into account. An empty result ends the call with nothing written.
			WrapTextInto(strText, ref lines, rectRectangle, firstLineIndent, font, measurementUnit);
			if (lines.Count == 0)
				return;

			// Both values are in points and measured from the page top. The position code
			// therefore subtracts blockTop from PageHeight to reach PDF's bottom-up space.
			float blockLeft = PdfConverter.ConvertToPoints(measurementUnit, rectRectangle.X);
			float blockTop = PdfConverter.ConvertToPoints(measurementUnit, rectRectangle.Y);
			float lineWidth = 0;

			// GroupDictionary is created lazily; it receives the font entry at the end of this
			// method.
			if (GroupDictionary == null)
				GroupDictionary = new PDFDictionary(new Hashtable());
			// The leading slash makes fontKey a PDF name inside the stream. It is stripped again
			// before fontKey is used as a dictionary key.
			string fontKey = "/" + StringDecoder.StringDecryptor.Decrypt("lhhhljohfifijimiaidjjikjfibk", 792753961) + font.pdfFontName;

			strMain.Append(" " + StringDecoder.StringDecryptor.Decrypt("ngol", 318619132));
			strMain.Append(" " + StringDecoder.StringDecryptor.Decrypt("dcikcdpk", 860989409));

			// Resetting LastX to zero makes the first line's position expressions, which subtract
			// LastX, come out as absolute page coordinates.
			LastX = 0;
			// Style is passed to ColorToPdfOperator and also chooses the operator token, so the
			// colour operands and the operator match. solidBrush and pen are dereferenced without
			// a null check.
			strMain.Append(" " + PdfConverter.ColorToPdfOperator(solidBrush.Color, Style) + " ");
			if (Style != ToggleState.On)
				strMain.Append(StringDecoder.StringDecryptor.Decrypt("dkaecpheeooe", 587219075));
			else
				strMain.Append(StringDecoder.StringDecryptor.Decrypt("nbogfgfh", 1115844093));

			strMain.Append(" " + PdfConverter.ColorToPdfOperator(pen.Color, Style) + " ");
			if (Style != ToggleState.On)
				strMain.Append(StringDecoder.StringDecryptor.Decrypt("oioonlfppkmp", 1625484910));
			else
				strMain.Append(StringDecoder.StringDecryptor.Decrypt("mkccenjc", 1143612044));

			// TrueType fonts always get one fixed token pair. Type1 fonts are matched by equality,
			// so a style that combines Stroke with another flag such as Underline falls through to
			// the last branch.
			if (font.trueTypeFont)
			{
				strMain.Append(" " + StringDecoder.StringDecryptor.Decrypt("oajm", 1068026078) + " " + StringDecoder.StringDecryptor.Decrypt("hhiecjpe", 804210723));
			}
			else
			{
				PDFFontStyle fontStyle = font.type1Font.Style;
				if (fontStyle == PDFFontStyle.Stroke)
					strMain.Append(" " + StringDecoder.StringDecryptor.Decrypt("gmgk", 1193322133) + " " + StringDecoder.StringDecryptor.Decrypt("bdcfmejf", 501305821));
				else if (fontStyle == PDFFontStyle.Stroke_And_Fill)
					strMain.Append(" " + StringDecoder.StringDecryptor.Decrypt("hdph", 218201861) + " " + StringDecoder.StringDecryptor.Decrypt("cccjndjj", 511873486));
				else
					strMain.Append(" " + StringDecoder.StringDecryptor.Decrypt("bnoc", 1451175585) + " " + StringDecoder.StringDecryptor.Decrypt("odmdjfde", 2024750058));
			}

			// first line
			lineWidth = font.TextWidth((string) lines[0], false);
			// The spare width of the line is the rectangle width minus the line width, and
			// centring halves it. For example, a 200 pt rectangle holding a 150 pt line gives 50
			// for Right and 25 for Center. Left alignment leaves it at 0.
			if (Alignment == PDFAlignment.Right || Alignment == PDFAlignment.Center || Alignment == PDFAlignment.Justified)
			{
				alignOffset = PdfConverter.ConvertToPoints(measurementUnit, rectRectangle.Width) - lineWidth;
				if (Alignment == PDFAlignment.Center)
					alignOffset /= 2;
			}

			// Numbers are formatted with the invariant culture so the decimal separator is always
			// a dot, whatever the thread locale.
			strMain.Append(fontKey + " " + font.sizeInPoints.ToString(StringDecoder.StringDecryptor.Decrypt("egmapfdbbfkboebcleiciepc", 1679494196), PdfConstants.InvariantCulture) + " " + StringDecoder.StringDecryptor.Decrypt("lbckkcjk", 217293255));

			// Every branch puts the first baseline one font size below the rectangle's top. For
			// example, PageHeight 792, blockTop 72 and size 12 give y = 708 before OffsetY is
			// added.
			switch (Alignment)
			{
				case PDFAlignment.Right:
					textXPos = blockLeft - LastX + alignOffset + OffsetX;
					textYPos = PageHeight - blockTop - font.sizeInPoints + OffsetY;
					if (underline)
					{
						lineX1 = blockLeft - LastX + alignOffset + OffsetX;
						lineY1 = PageHeight - blockTop - font.sizeInPoints + OffsetY;
						lineX2 = blockLeft - LastX + lineWidth + alignOffset + OffsetX;
						lineY2 = PageHeight - blockTop - font.sizeInPoints + OffsetY;
					}
					break;

				case PDFAlignment.Center:
					// Center adds half the indent, so the indent is shared between the two sides
					// instead of pushing the whole line right.
					textXPos = blockLeft - LastX + alignOffset + firstLineIndent / 2 + OffsetX;
					textYPos = PageHeight - blockTop - font.sizeInPoints + OffsetY;
					if (underline)
					{
						lineX1 = blockLeft - LastX + alignOffset + firstLineIndent / 2 + OffsetX;
						lineY1 = PageHeight - blockTop - font.sizeInPoints + OffsetY;
						lineX2 = blockLeft - LastX + lineWidth + alignOffset + firstLineIndent / 2 + OffsetX;
						lineY2 = PageHeight - blockTop - font.sizeInPoints + OffsetY;
					}
					break;

				case PDFAlignment.Justified:
					// The spare width, minus the indent, is divided by one less than CountLines of
					// the line. For example, a spare 30 with indent 10 and a count of 5 gives (30
					// − 10) / 4 = 5. A count of 1 uses the whole remainder.
					if (CountLines((string) lines[0]) > 1)
						strMain.Append(" " + ((alignOffset - firstLineIndent) / (CountLines((string) lines[0]) - 1)).ToString(StringDecoder.StringDecryptor.Decrypt("jfpiefgjgenjdeekaelkndcl", 1872924457), PdfConstants.InvariantCulture) + " " + StringDecoder.StringDecryptor.Decrypt("cjboclio", 728621374));
					else
						strMain.Append(" " + (alignOffset - firstLineIndent).ToString(StringDecoder.StringDecryptor.Decrypt("lnkkgnblimilfmplcmgmplnm", 2017831595), PdfConstants.InvariantCulture) + " " + StringDecoder.StringDecryptor.Decrypt("bcncbeed", 1234513101));
					textXPos = blockLeft + firstLineIndent - LastX + OffsetX;
					textYPos = PageHeight - blockTop - font.sizeInPoints + OffsetY;
					if (underline)
					{
						lineX1 = blockLeft + firstLineIndent - LastX + OffsetX;
						lineY1 = PageHeight - blockTop - font.sizeInPoints + OffsetY;
						// A justified first line is underlined from the indent to the rectangle's
						// right edge, because lineWidth plus alignOffset equals the rectangle
						// width.
						lineX2 = blockLeft - LastX + lineWidth + alignOffset + OffsetX;
						lineY2 = PageHeight - blockTop - font.sizeInPoints + OffsetY;
					}
					break;

				default:
					textXPos = blockLeft + firstLineIndent - LastX + OffsetX;
					textYPos = PageHeight - blockTop - font.sizeInPoints + OffsetY;
					if (underline)
					{
						lineX1 = blockLeft + firstLineIndent - LastX + OffsetX;
						lineY1 = PageHeight - blockTop - font.sizeInPoints + OffsetY;
						lineX2 = blockLeft + firstLineIndent - LastX + lineWidth + OffsetX;
						lineY2 = PageHeight - blockTop - font.sizeInPoints + OffsetY;
					}
					break;
			}

			// A negative angle is brought into range by adding 360 once; for example, −90 becomes
			// 270.
			if (!(rotateAngle >= 0))
				rotateAngle += 360;

			if (rotateAngle != 0)
			{
				Matrix rotationMatrix = new Matrix(1, 0, 0, 1, 0, 0);
				double blockWidth = PdfConverter.ConvertToPoints(measurementUnit, rectRectangle.Width);
				double blockHeight = PdfConverter.ConvertToPoints(measurementUnit, rectRectangle.Height);
				// halfDiagonal and diagonalAngle locate the rectangle's centre relative to its
				// corner. translateX and translateY give how far that centre shifts when turned by
				// rotateRadians about the corner. For a 100 × 100 block at 90°, translateX is 0
				// and translateY is −100.
				double halfDiagonal = Math.Sqrt(blockWidth * blockWidth + blockHeight * blockHeight) / 2;
				double diagonalAngle = Math.Asin(blockHeight / (2 * halfDiagonal));
				float rotateRadians = -rotateAngle / 180f * (float) Math.PI;

				translateX = halfDiagonal * Math.Cos(diagonalAngle) - halfDiagonal * Math.Cos(diagonalAngle + rotateRadians);
				translateY = halfDiagonal * Math.Sin(diagonalAngle + rotateRadians) - halfDiagonal * Math.Sin(diagonalAngle);

				rotationMatrix.Translate((float) translateX, (float) translateY, MatrixOrder.Prepend);
				// The prepended translation is combined with a rotation about the rectangle's
				// top-left corner in PDF coordinates, OffsetX and OffsetY included.
				rotationMatrix.RotateAt(rotateAngle, new PointF(blockLeft + OffsetX, PageHeight - blockTop + OffsetY));

				// The six Matrix.Elements values are written in order, each after a fixed
				// separator. matrixOps is kept so the underline paths can reuse the same
				// transform.
				for (int elementIndex = 0; elementIndex < 6; elementIndex++)
					matrixOps.Append(StringDecoder.StringDecryptor.Decrypt("onik", 665626814) + rotationMatrix.Elements[elementIndex].ToString(StringDecoder.StringDecryptor.Decrypt("ojbdjjidlipdiigefinecief", 985543022), PdfConstants.InvariantCulture));

				strMain.Append(matrixOps.ToString() + " " + StringDecoder.StringDecryptor.Decrypt("jnpapogb", 1003360133) + " ");
			}

			strMain.Append(" " + textXPos.ToString(StringDecoder.StringDecryptor.Decrypt("pdefkdlfmccgjcjggcahdchh", 174543887), PdfConstants.InvariantCulture) + " " + textYPos.ToString(StringDecoder.StringDecryptor.Decrypt("adahlchhnbohkbfihbmiebdj", 274165760), PdfConstants.InvariantCulture) + " " + StringDecoder.StringDecryptor.Decrypt("bhenohln", 1665782813));
			// The font size is written again here, as the operand of a second fixed token.
			strMain.Append(" " + font.sizeInPoints.ToString(StringDecoder.StringDecryptor.Decrypt("efmapedbbekbodbcldicidpc", 1424624676), PdfConstants.InvariantCulture) + " " + StringDecoder.StringDecryptor.Decrypt("ielkndcl", 1475848948));

			if (font.trueTypeFont)
			{
				// In the ANSI case the return value of GetGlyphIndices is discarded and the
				// characters are written as they are. Otherwise the string returned by
				// GetGlyphIndices is escaped and written in place of the text.
				if (font.ttFont.ANSICharacters)
				{
					font.ttFont.GetGlyphIndices((string) lines[0]);
					strMain.Append(" (" + PdfString2.Escape((string) lines[0]) + ")" + StringDecoder.StringDecryptor.Decrypt("maompbfn", 1898040760));
				}
				else
				{
					strMain.Append(" (" + PdfString2.Escape(font.ttFont.GetGlyphIndices((string) lines[0])) + ")" + StringDecoder.StringDecryptor.Decrypt("cclafdcb", 50989774));
				}
			}
			else
			{
				strMain.Append(" (" + PdfString2.Escape((string) lines[0]) + ")" + StringDecoder.StringDecryptor.Decrypt("opambbim", 522436778));
			}

			// LastX stores where this line started, including the alignment offset for Right and
			// Center. The next relative move, built from blockLeft − LastX, can then cancel it.
			// Because LastY equals blockTop, every later move has a vertical operand of zero.
			if (Alignment == PDFAlignment.Right || Alignment == PDFAlignment.Center)
				LastX = blockLeft + firstLineIndent + alignOffset;
			else
				LastX = blockLeft + firstLineIndent;
			LastY = blockTop;

			// Underline segments are kept apart from the text and appended only after the text
			// tokens. Each segment runs from (lineX1, lineY1) to (lineX2, lineY2).
			if (underline)
			{
				underlineOps = " " + lineX1.ToString(StringDecoder.StringDecryptor.Decrypt("ampmllgnnknnkkeohkloekcp", 896257936), PdfConstants.InvariantCulture)
					+ " " + lineY1.ToString(StringDecoder.StringDecryptor.Decrypt("jpflepmlgodmdokmaobnnnin", 147240393), PdfConstants.InvariantCulture)
					+ " " + StringDecoder.StringDecryptor.Decrypt("oanf", 1972788385)
					+ " " + lineX2.ToString(StringDecoder.StringDecryptor.Decrypt("kijkfialhhhleholbhfmogmm", 1780722010), PdfConstants.InvariantCulture)
					+ " " + lineY2.ToString(StringDecoder.StringDecryptor.Decrypt("ojnojjeplilpiicafijaciab", 2060709230), PdfConstants.InvariantCulture)
					+ " " + StringDecoder.StringDecryptor.Decrypt("hjjf", 1671059755)
					+ " " + StringDecoder.StringDecryptor.Decrypt("mfco", 1763238409);
			}

			// remaining lines
			if (textFormatter.Wrap)
			{
				// Later lines are emitted only when Wrap is true. Otherwise only the first line is
				// drawn, even if WrapTextInto returned more.
				for (int wordIndex = 1; wordIndex < lines.Count; wordIndex++)
				{
					lineWidth = font.TextWidth((string) lines[wordIndex], false);
					if (Alignment == PDFAlignment.Right || Alignment == PDFAlignment.Center || Alignment == PDFAlignment.Justified)
					{
						alignOffset = PdfConverter.ConvertToPoints(measurementUnit, rectRectangle.Width) - lineWidth;
						if (Alignment == PDFAlignment.Center)
							alignOffset /= 2;
					}

					if (Alignment == PDFAlignment.Right)
					{
						// The horizontal move is the difference between this line's offset and the
						// last one. For example, after a first line at offset 50 with indent 10, a
						// second line at offset 30 moves 30 + 10 − 60 = −20.
						strMain.Append(" " + (blockLeft - LastX + alignOffset + firstLineIndent).ToString(StringDecoder.StringDecryptor.Decrypt("cbcmnajmpppmmpgnjpnngpeo", 1052426722), PdfConstants.InvariantCulture) + " " + (LastY - blockTop).ToString(StringDecoder.StringDecryptor.Decrypt("lleggllgikchfkjhckaipjhi", 1651860619), PdfConstants.InvariantCulture) + " " + StringDecoder.StringDecryptor.Decrypt("onfnlomn", 1587402122));
						if (underline)
						{
							lineX1 = blockLeft + alignOffset + OffsetX;
							// The row's baseline is counted down from LastY in whole font sizes,
							// so the line pitch is taken to equal the font size. For example, 792
							// − 72 − 12 × 2 = 696 for the second line.
							lineY1 = PageHeight - LastY - font.sizeInPoints * (wordIndex + 1) + OffsetY;
							lineX2 = lineX1 + lineWidth;
							lineY2 = PageHeight - LastY - font.sizeInPoints * (wordIndex + 1) + OffsetY;
						}
						// After the first relative move the indent must stop contributing, so
						// later Right lines depend only on alignOffset.
						firstLineIndent = 0;
					}
					else if (Alignment == PDFAlignment.Center)
					{
						strMain.Append(" " + (blockLeft - LastX + alignOffset + firstLineIndent / 2).ToString(StringDecoder.StringDecryptor.Decrypt("njgdijndkieehileeicfbijf", 1219180141), PdfConstants.InvariantCulture) + " " + (LastY - blockTop).ToString(StringDecoder.StringDecryptor.Decrypt("nlnnileokklohkcpekjpbkaa", 215473549), PdfConstants.InvariantCulture) + " " + StringDecoder.StringDecryptor.Decrypt("ekanblhn", 106090576));
						if (underline)
						{
							lineX1 = blockLeft + alignOffset + OffsetX;
							lineY1 = PageHeight - LastY - font.sizeInPoints * (wordIndex + 1) + OffsetY;
							lineX2 = lineX1 + lineWidth;
							lineY2 = PageHeight - LastY - font.sizeInPoints * (wordIndex + 1) + OffsetY;
							firstLineIndent = 0;
						}
					}
					else if (Alignment == PDFAlignment.Justified)
					{
						// Every justified line except the last gets spacing. The last line gets it
						// only with JustifyLastLine; otherwise a fixed token pair is written
						// instead.
						if (wordIndex != lines.Count - 1 || textFormatter.JustifyLastLine)
						{
							// Unlike the first line, no indent is subtracted here, because later
							// lines start at blockLeft.
							if (CountLines((string) lines[wordIndex]) > 1)
								strMain.Append(" " + (alignOffset / (CountLines((string) lines[wordIndex]) - 1)).ToString(StringDecoder.StringDecryptor.Decrypt("ednhpceibcliobcjlbjjibak", 305888516), PdfConstants.InvariantCulture) + " " + StringDecoder.StringDecryptor.Decrypt("fcfmfemm", 1928447185));
							else
								strMain.Append(" " + StringDecoder.StringDecryptor.Decrypt("oaao", 714334174) + " " + StringDecoder.StringDecryptor.Decrypt("mlefmnlf", 1015043176));
						}
						else
						{
							strMain.Append(" " + StringDecoder.StringDecryptor.Decrypt("cain", 493410258) + " " + StringDecoder.StringDecryptor.Decrypt("fdboffio", 1845158113));
						}
						// After the first line, LastX is blockLeft + indent, so this move is
						// −indent and takes the indent back out. Later moves are 0.
						strMain.Append(" " + (blockLeft - LastX).ToString(StringDecoder.StringDecryptor.Decrypt("ecelpbllbbcmoajmlaaniahn", 455783412), PdfConstants.InvariantCulture) + " " + (LastY - blockTop).ToString(StringDecoder.StringDecryptor.Decrypt("iebndeinfdpncdgopcnomcep", 384553240), PdfConstants.InvariantCulture) + " " + StringDecoder.StringDecryptor.Decrypt("bfmjofdk", 1048681469));
						if (underline)
						{
							// On the second line, LastX − firstLineIndent is blockLeft. Zeroing
							// the indent afterwards keeps later lines at blockLeft too.
							lineX1 = LastX - firstLineIndent + OffsetX;
							lineY1 = PageHeight - LastY - font.sizeInPoints * (wordIndex + 1) + OffsetY;
							if (wordIndex == lines.Count - 1 && !textFormatter.JustifyLastLine)
							{
								lineX2 = lineX1 + lineWidth;
								lineY2 = PageHeight - LastY - font.sizeInPoints * (wordIndex + 1) + OffsetY;
							}
							else
							{
								// A justified line is stretched to the full rectangle width, so
								// its underline spans that width rather than the measured text
								// width.
								lineX2 = lineX1 + PdfConverter.ConvertToPoints(measurementUnit, rectRectangle.Width);
								lineY2 = lineY1;
							}
							firstLineIndent = 0;
						}
					}
					else
					{
						strMain.Append(" " + (blockLeft - LastX).ToString(StringDecoder.StringDecryptor.Decrypt("mgbfhgifjfpfgfggdfngafeh", 494227772), PdfConstants.InvariantCulture) + " " + (LastY - blockTop).ToString(StringDecoder.StringDecryptor.Decrypt("lpdngpkniobofoiocopopngp", 618058699), PdfConstants.InvariantCulture) + " " + StringDecoder.StringDecryptor.Decrypt("ogmhlhdi", 2134277146));
						if (underline)
						{
							lineX1 = LastX - firstLineIndent + OffsetX;
							lineY1 = PageHeight - LastY - font.sizeInPoints * (wordIndex + 1) + OffsetY;
							lineX2 = lineX1 + lineWidth;
							lineY2 = PageHeight - LastY - font.sizeInPoints * (wordIndex + 1) + OffsetY;
							firstLineIndent = 0;
						}
					}

					// Each later line's text is preceded by this fixed token; the first line has
					// none.
					strMain.Append(StringDecoder.StringDecryptor.Decrypt("lilkmlclpijl", 231844715));

					if (font.trueTypeFont)
					{
						if (font.ttFont.ANSICharacters)
						{
							font.ttFont.GetGlyphIndices((string) lines[wordIndex]);
							strMain.Append(" (" + PdfString2.Escape((string) lines[wordIndex]) + ")" + StringDecoder.StringDecryptor.Decrypt("boccepjc", 202973837));
						}
						else
						{
							strMain.Append(" (" + PdfString2.Escape(font.ttFont.GetGlyphIndices((string) lines[wordIndex])) + ")" + StringDecoder.StringDecryptor.Decrypt("nhhmajom", 639420201));
						}
					}
					else
					{
						strMain.Append(" (" + PdfString2.Escape((string) lines[wordIndex]) + ")" + StringDecoder.StringDecryptor.Decrypt("lgipohpp", 583530519));
					}

					// LastX is updated to mirror the position just used, so the next line's
					// relative move can be computed from it.
					if (Alignment == PDFAlignment.Right)
						LastX = blockLeft + alignOffset;
					else if (Alignment == PDFAlignment.Center)
						LastX = blockLeft + alignOffset + firstLineIndent / 2;
					else
						LastX = blockLeft;
					LastY = blockTop;

					if (underline)
					{
						// Each line's segment is appended to the previous ones, so all underlines
						// are drawn together after the text.
						underlineOps = underlineOps
							+ " " + lineX1.ToString(StringDecoder.StringDecryptor.Decrypt("fdkaadbbccibpbpbmbgcjbnc", 1856637445), PdfConstants.InvariantCulture)
							+ " " + lineY1.ToString(StringDecoder.StringDecryptor.Decrypt("kcdffckfhbbgebigbbpgoagh", 1129861882), PdfConstants.InvariantCulture)
							+ " " + StringDecoder.StringDecryptor.Decrypt("ljjj", 1174116654)
							+ " " + lineX2.ToString(StringDecoder.StringDecryptor.Decrypt("kjpcfjgdhindeieebileohcf", 716779370), PdfConstants.InvariantCulture)
							+ " " + lineY2.ToString(StringDecoder.StringDecryptor.Decrypt("ddnnoceoaclonbcpkbjphbaa", 265018627), PdfConstants.InvariantCulture)
							+ " " + StringDecoder.StringDecryptor.Decrypt("mbdh", 209547952)
							+ " " + StringDecoder.StringDecryptor.Decrypt("kchf", 711612119);
					}
				}
			}

			// Only Justified blocks get this extra token before the closing token.
			if (Alignment == PDFAlignment.Justified)
				strMain.Append(StringDecoder.StringDecryptor.Decrypt("mnaajohagnoahagbhcnb", 1805713596));
			strMain.Append(" " + StringDecoder.StringDecryptor.Decrypt("kolkgpcl", 1757064101));
			strMain.Append(' ');

			{
				if (Alignment == PDFAlignment.Left)
				{
					if (textFormatter.Wrap)
					{
						// With wrapping, Y moves down one font size per extra line; for example,
						// three lines at size 12 add 24. X becomes the last line's width when
						// there are several lines and is added to otherwise.
						cursorPosY += (lines.Count - 1) * font.sizeInPoints;
						if (lines.Count > 1)
							cursorPosX = font.TextWidth((string) lines[lines.Count - 1]);
						else
							cursorPosX += font.TextWidth((string) lines[lines.Count - 1]);
					}
					else
					{
						// Without wrapping, X advances by the first line's width. Reaching
						// PageWidth sends it back to 0 and down one font size.
						cursorPosX += font.TextWidth((string) lines[0]);
						if (cursorPosX >= PageWidth)
						{
							cursorPosX = 0;
							cursorPosY += font.sizeInPoints;
						}
					}
				}
				else
				{
					// Non-Left alignments move Y down by every line drawn and reset X to the
					// rectangle's left edge in points.
					if (textFormatter.Wrap)
						cursorPosY += lines.Count * font.sizeInPoints;
					else
						cursorPosY += font.sizeInPoints;
					cursorPosX = PdfConverter.ConvertToPoints(measurementUnit, rectRectangle.X);
				}

				// The rotation matrix is placed in front of the underline paths so they turn with
				// the text they belong to.
				if (underline && rotateAngle != 0)
					underlineOps = matrixOps.ToString() + " " + StringDecoder.StringDecryptor.Decrypt("hcodocfe", 1265974724) + underlineOps;
				strMain.Append(underlineOps);
			}

			strMain.Append(" " + StringDecoder.StringDecryptor.Decrypt("njnn", 2064047436));
			// The count passed is the character count of strMain. It matches the byte array only
			// when StringToBytes yields one byte per character.
			contentStrm.Write(PdfConverter.StringToBytes(strMain.ToString()), 0, strMain.Length);

			// register the font in the page resources
			fontKey = fontKey.Substring(1, fontKey.Length - 1);
			// The Hashtable indexer returns null for an absent key, which here signals the font's
			// first use on this page.
			PDFFontBase registeredFont = (PDFFontBase) GroupDictionary.dict[new PDFName(fontKey)];
			if (registeredFont == null)
			{
				if (!font.trueTypeFont)
					GroupDictionary.dict[new PDFName(fontKey)] = font.type1Font;
				else
					GroupDictionary.dict[new PDFName(fontKey)] = font.ttFont;
				return;
			}

			// An existing entry that is not TrueType is left as it is.
			PDFTrueTypeFont registeredTrueType = registeredFont as PDFTrueTypeFont;
			if (registeredTrueType == null)
				return;

			// A registered unembedded font is replaced by any embedded one, and a subset by a full
			// embed; otherwise the registered font stays. In every case, CopyFontWidths gets the
			// font left in the dictionary as its first argument and the other font as its second.
			switch (registeredTrueType.embedType)
			{
				case PDFFontEmbedType.None:
					if (font.ttFont.embedType != PDFFontEmbedType.None)
					{
						GroupDictionary.dict[new PDFName(fontKey)] = font.ttFont;
						CopyFontWidths(font.ttFont, registeredTrueType);
					}
					else
					{
						CopyFontWidths(registeredTrueType, font.ttFont);
					}
					break;

				case PDFFontEmbedType.Subset:
					if (font.ttFont.embedType == PDFFontEmbedType.Full)
					{
						GroupDictionary.dict[new PDFName(fontKey)] = font.ttFont;
						CopyFontWidths(font.ttFont, registeredTrueType);
					}
					else
					{
						CopyFontWidths(registeredTrueType, font.ttFont);
					}
					break;

				default:
					CopyFontWidths(registeredTrueType, font.ttFont);
					break;
			}
		}
	}
}
