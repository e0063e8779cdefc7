/*
 * Describes a font for PDF output, either a system font wrapped in a PDFTrueTypeFont or a standard
 * Type 1 font, and measures text widths with it. The constructors fill exactly one of ttFont and
 * type1Font, set trueTypeFont to match, and derive the PDF font name. TextWidth dispatches on that
 * flag, and GetTextWidth converts its point result to the requested unit.
 */
using System;
using System.Drawing;

namespace Obretec.PDFOneCreate
{
	#region PDFFont

	/// <summary>
	/// Represents the font resource used in PDF file
	/// </summary>
	[Serializable()]
	public class PDFFont
	{
		/// <summary>
		/// Selects which of ttFont and type1Font is used; the other one is null.
		/// </summary>
		internal bool trueTypeFont;
		internal PDFTrueTypeFont ttFont;
		internal PDFType1Font type1Font;
		internal float sizeInPoints;
		internal string pdfFontName;

		/// <summary>
		/// Constructs a PDFFont instance using specified System.Drawing.Font
		/// object
		/// </summary>
		/// <param name="font">Font object to be used in the PDF file</param>
		/// <param name="ANSICharacters"><b>true</b> if only ANSI characters are
		/// to be embedded, <b>false</b> otherwise.</param>
		/// <param name="embedType">Represents how a font should be embedded</param>
		public PDFFont(Font font, bool ANSICharacters, PDFFontEmbedType embedType)
		{
			type1Font = null;
			trueTypeFont = true;

            // The wrapper also supplies fontUtil, which TextWidth measures with.
            ttFont = new PDFTrueTypeFont(font, ANSICharacters, embedType);

			sizeInPoints = font.SizeInPoints;

            // Spaces and every "MT" are stripped, then suffixes follow: a fixed one when
            // ANSICharacters is false, then B and I. Example: "Times New Roman" in bold italic
            // with ANSI characters gives "TimesNewRomanBI".
            pdfFontName = font.Name.Replace(string.Intern(" "), string.Intern("")).Replace(
                string.Intern("MT"), "");

			if(!ANSICharacters)
				pdfFontName += string.Intern(
					StringDecoder.StringDecryptor.Decrypt("ipemlplmdpcn", 481412277));
			if(font.Bold)
				pdfFontName += 'B';
			if (font.Italic)
				pdfFontName += 'I';
        }

		/// <summary>
		/// Constructs a PDFFont instance using specified StdType1Font
		/// object
		/// </summary>
		/// <param name="font">StdType1 standard font to be used in the PDF file</param>
		/// <param name="style">Style of the font</param>
		/// <param name="size">Size of the font</param>
		public PDFFont(StdType1Font font, PDFFontStyle style, int size)
		{
			ttFont = null;
			trueTypeFont = false;
			type1Font = new PDFType1Font(font, style, size);
			// For Type 1 fonts the integer size is taken directly as points.
			sizeInPoints = size;
			// Underscores and "MT" are stripped from the enum member's name, so a member written
			// A_B becomes AB.
			pdfFontName = font.ToString().Replace(string.Intern("_"), string.Intern(""))
                .Replace(string.Intern("MT"), "");
		}

		/// <summary>
		/// Constructs a PDFFont instance using specified StdType1Font
		/// object
		/// </summary>
		/// <param name="font">StdType1 standard font to be used in the PDF file</param>
		public PDFFont(StdType1Font font, int size) : this(font, PDFFontStyle.Fill, size)
		{
	
		}

		/// <summary>
		/// Constructs a PDFFont instance using specified System.Drawing.Font
		/// object
		/// </summary>
		/// <param name="font">Font object to be used in the PDF file</param>
		/// <param name="embedType">Represents how a font should be embedded</param>
		public PDFFont(Font font, PDFFontEmbedType embedType)
			: this(font, true, embedType)
		{
		}

		/// <summary>
		/// Constructs a PDFFont instance using specified System.Drawing.Font
		/// object
		/// </summary>
		/// <param name="font">Font object to be used in the PDF file</param>
		public PDFFont(Font font) : this(font, true, PDFFontEmbedType.None)
		{
		}

		/// <summary>
		/// Constructs a PDFFont instance using specified System.Drawing.Font
		/// object
		/// </summary>
		/// <param name="font">Font object to be used in the PDF file</param>
		/// <param name="ANSICharacters"><b>true</b> if only ANSI characters are
		/// to be embedded, <b>false</b> otherwise.</param>
		public PDFFont(Font font, bool ANSICharacters) : 
			this(font, ANSICharacters, PDFFontEmbedType.None)
		{

		}

		/// <summary>
		/// Gets the width of the specified text in the specified measurement 
		/// unit
		/// </summary>
		/// <param name="str">text whose width is to be calculated</param>
		/// <param name="unit">measurement unit of the supplied text</param>
		/// <returns>Width of the supplied text</returns>
		public float GetTextWidth(string str, PDFMeasurementUnit unit)
		{
			// Any exception is swallowed, so 0 means either no text or a failed measurement.
			try
			{
				float width = TextWidth(str);

				return PdfConverter.ConvertFromPoints(unit, width);
			}
			catch
			{
				return 0;
			}
		}

		internal float TextWidth(string s)
		{
			return TextWidth(s, true);
		}

		/// <summary>
		/// Null or empty text gives 0 without touching either font. Otherwise the width comes back
		/// in points, with includeEndSpaces passed through to the chosen font.
		/// </summary>
		internal float TextWidth(string s, bool includeEndSpaces)
		{
			if(s == null || s == string.Intern(""))
				return 0;
			else
				if(trueTypeFont)
				return (float) ttFont.fontUtil.GetWidth(s, 
					PDFMeasurementUnit.Points, includeEndSpaces);
			else
				return (float) type1Font.GetWidth(s,
					PDFMeasurementUnit.Points, includeEndSpaces);
		}
	}
	#endregion
}
