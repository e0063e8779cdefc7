using System;
using System.Drawing;
using System.Text;

namespace Obretec.PDFOneCreate
{
	#region Public Enumerations

	/// <summary>
	/// Lists the encryption levels supported for a PDF document.
	/// </summary>
	public enum PDFEncryptionLevel
	{
		/// <summary>
		/// The PDF will be encrypted with 40 bit encryption.
		/// </summary>
		Level40Bit = 0,

		/// <summary>
		/// The PDF will be encrypted with 128 bit encryption.
		/// </summary>
		Level128Bit = 1
	}

	/// <summary>
	/// Lists the standard Type 1 fonts supported by PDFOne.
	/// </summary>
	public enum StdType1Font
	{
		/// <summary>
		/// The Times Roman font.
		/// </summary>
		Times_Roman = 0,

		/// <summary>
		/// The Helvetica font.
		/// </summary>
		Helvetica = 1,

		/// <summary>
		/// The Courier font.
		/// </summary>
		Courier = 2,

		/// <summary>
		/// The Symbol font.
		/// </summary>
		Symbol = 3,

		/// <summary>
		/// The Times Bold font.
		/// </summary>
		Times_Bold = 4,

		/// <summary>
		/// The Helvetica Bold font.
		/// </summary>
		Helvetica_Bold = 5,

		/// <summary>
		/// The Courier Bold font.
		/// </summary>
		Courier_Bold = 6,

		/// <summary>
		/// The ZapfDingbats font.
		/// </summary>
		ZapfDingbats = 7,

		/// <summary>
		/// The Times Italic font.
		/// </summary>
		Times_Italic = 8,

		/// <summary>
		/// The Helvetica Oblique font.
		/// </summary>
		Helvetica_Oblique = 9,

		/// <summary>
		/// The Courier Oblique font.
		/// </summary>
		Courier_Oblique = 10,

		/// <summary>
		/// The Times Bold Italic font.
		/// </summary>
		Times_BoldItalic = 11,

		/// <summary>
		/// The Helvetica Bold Oblique font.
		/// </summary>
		Helvetica_BoldOblique = 12,
		/// <summary>
		/// The Courier Bold Oblique font.
		/// </summary>
		Courier_BoldOblique = 13
	}

	/// <summary>
	/// Lists the styles in which PDFs can be viewed.
	/// </summary>
	public enum PDFPageMode
	{
		/// <summary>
		/// The page mode preference is undefined and will be determined by the 
		/// preference settings of the viewer used.
		/// </summary>
		UseNone = 0,

		/// <summary>
		/// The outlines section of the document must be displayed when the document is opened.
		/// </summary>
		UseOutlines = 1,

		/// <summary>
		/// The thumb images of each page in the document must be  displayed 
		/// when the document is opened.
		/// </summary>
		UseThumbs = 2,

		/// <summary>
		/// The document must be opened in full screen mode with neither menu bars, tool bars, 
		/// or any other window controls visible and occupying the entire screen.
		/// </summary>
		FullScreen = 3,

		/// <summary>
		/// The optional section of the document must be displayed when the document is opened.
		/// </summary>
		UseOC = 4,

		/// <summary>
		/// The attachments panel of the document must be displayed when the document is opened. 
		/// </summary>
		UseAttachments = 5
	}

    /// <summary>
    /// Lists the user permissions that can be granted for a PDF document.
    /// </summary>
    [Flags]
    public enum PDFUserPermissions
    {
        /// <summary>
        /// None of the user permissions are granted on the document.
        /// </summary>
        None                          = 0,

        /// <summary>
        /// Printing of the document at a low resolution is allowed on the document.
        /// </summary>
        LowResPrint                   = 1,
    
        /// <summary>
        /// Modification of the document's content such as annotations and form field entries is allowed on the document.
        /// </summary>
        DocModify                     = 2,
        
        /// <summary>
        /// Copying or extraction of text and graphics from the PDF document is allowed.
        /// </summary>
        ContentCopyExtract            = 4,
        
        /// <summary>
        /// Commenting or filling of form fields in the document is allowed.
        /// </summary>
        Commenting                    = 8,

        /// <summary>
        /// Filling of form fields and signing of the document is allowed.
        /// </summary>
        FormFillSign                  = 16,

        /// <summary>
        /// Text and graphics in the document can be extracted for the purpose of accessibility 
        /// to visually impaired users.
        /// </summary>
        ContentAccessibility          = 32,

        /// <summary>
        /// Insertion, deletion, and rotation of pages in the document and creation of bookmarks or 
        /// thumbnail images for the document is allowed.
        /// </summary>
        DocAssembly                   = 64,

        /// <summary>
        /// Faithful digital copied of the PDF content up to the resolution for which the document is designed 
        /// is allowed.
        /// </summary>
        HighResPrint                  = 128
    }
	#endregion

	#region Internal Enumerations

	/// <summary>
	/// Lists the compression levels that can be set on streaming objects in a PDF.
	/// </summary>
	public enum PDFCompressionLevel
	{
		/// <summary>
		/// The best or highest level compression available will be applied to the streaming 
		/// objects in a PDF.
		/// </summary>
		Best = 0,

		/// <summary>
		/// Low level of compression will be applied to the streaming objects in a PDF.
		/// </summary>
		Low = 1,

		/// <summary>
		/// Lowest level of compression will be applied to the streaming objects in a PDF.
		/// </summary>
		Lowest = 2,

		/// <summary>
		/// Normal level of compression will be applied to the streaming objects in a PDF.
		/// </summary>
		Normal = 3
	}

	internal enum ElementFlags
	{
		OptionOne = 1,
		OptionTwo = 2,
		OptionFour = 4,
		OptionEight = 8,
		OptionSixteen = 16,
		OptionThirtyTwo = 32,
		OptionSixtyFour = 64,
		OptionOneTwentyEight = 128,
		OptionTwoFiftySix = 256
	}

    [Flags]
    internal enum ContentFlags
    {
        FlagOne = 1,
        FlagTwo = 2,
        FlagFour = 4,
        FlagEight = 8,
        FlagSixteen = 16,
        FlagThirtyTwo = 32,
        FlagSixtyFour = 64,
        FlagOneTwentyEight = 128,
        FlagTwoFiftySix = 256,
        FlagFiveTwelve = 512,
        FlagOneThousandTwentyFour = 1024,
        FlagTwoThousandFortyEight = 2048,
        FlagFourThousandNinetySix = 4096,
        FlagEightThousandOneNinetyTwo = 8192,
        FlagSixteenThousandThreeEightyFour = 16384,
        FlagThirtyTwoThousandSevenSixtyEight = 32768,
        AllFlags = 255
    }

	[Flags]
	internal enum LinkFlags
	{
		LinkOne = 1,
		LinkTwo = 2
	}

	internal enum ViewLayout
	{
		Default = 0,
		First = 1,
		Second = 2,
		Third = 3,
		Fourth = 4,
		Fifth = 5
	}

	internal enum ScaleMode
	{
		Auto = 0,
		Fit = 0,
		Stretch = 0,
		Actual = 1
	}

	internal enum OutputMode
	{
		Screen = 0,
		Print = 1,
		Export = 2
	}

	internal interface IMeasurable
	{
		float Measure();
	}

	internal enum BorderStyle
	{
		None = 0,
		Solid = 1,
		Dashed = 2,
		Beveled = 3
	}

	internal enum AlignmentMode
	{
		Start = 0,
		Center = 1,
		End = 2,
		Justify = 3
	}

	internal enum ToggleState
	{
		Off = 0,
		On = 1,
		Gray = 2
	}

	[Flags]
	internal enum GlyphCode
	{
		GlyphOne = 1,
		GlyphTwo = 2,
		GlyphThree = 3,
		GlyphFour = 4,
		GlyphFive = 5,
		GlyphSix = 6,
		GlyphSeven = 7,
		GlyphEight = 8,
		GlyphNine = 9,
		GlyphTen = 10,
		GlyphEleven = 11,
		GlyphTwelve = 12,
		GlyphThirteen = 13,
		GlyphFourteen = 14,
		GlyphFifteen = 15,
		GlyphSixteen = 16,
		GlyphSeventeen = 17,
		GlyphEighteen = 18,
		GlyphNineteen = 19
	}

	internal enum ObjectKind
	{
		Unknown = 0,
		Text = 1,
		Image = 2,
		Shape = 3,
		Table = 4,
		Link = 5,
		Field = 6,
		Annotation = 7,
		Bookmark = 8,
		Attachment = 9
	}

	internal enum FontCharset
	{
		CharsetZero = 0,
		CharsetOne = 1,
		CharsetTwo = 2,
		CharsetThree = 3,
		CharsetFour = 4,
		CharsetFive = 5,
		CharsetSix = 6,
		CharsetSeven = 7,
		CharsetEight = 8,
		CharsetNine = 9,
		CharsetTen = 10,
		CharsetEleven = 11,
		CharsetTwelve = 12,
		CharsetThirteen = 13
	}

	internal enum ViewMode
	{
		Normal = 0,
		Single = 1,
		Double = 2,
		Continuous = 3,
		Facing = 4,
		Thumbnails = 5
	}

	internal enum Rotation
	{
		Degrees0 = 0,
		Degrees90 = 1,
		Degrees180 = 2,
		Degrees270 = 3
	}

	#endregion

    /// <summary>
    /// Lists the page layouts that can be set for a PDF document.
    /// </summary>
    public enum PDFPageLayout
    {
        /// <summary>
        /// All the pages must be displayed in one column.
        /// </summary>
        OneColumn = 0,

        /// <summary>
        /// Pages must be displayed one at a time.
        /// </summary>
        SinglePage = 1,

        /// <summary>
        /// The pages must be displayed two at a time with the odd numbered pages on the left
        /// </summary>
        TwoColumnLeft = 2,

        /// <summary>
        /// The pages must be displayed two at a time with the odd numbered pages on the right
        /// </summary>
        TwoColumnRight = 3,

        /// <summary>
        /// The pages must be displayed two at a time with the odd numbered pages on the left
        /// </summary>
        TwoPageLeft = 4,

        /// <summary>
        /// The pages must be displayed two at a time with the odd numbered pages on the right
        /// </summary>
        TwoPageRight = 5
    }

    /// <summary>
    /// Lists the methods of encoding mail that can be used in creation of a PDF.
    /// </summary>
    /// <remarks>
    /// The encoding methods are based on character encoding.
    /// </remarks>
    public enum PDFMailEncoding
    {
        /// <summary>
        /// Encoding for the ASCII (7-bit) character set.
        /// </summary>
        ASCII = 0,

        /// <summary>
        /// Encoding for the Unicode character set that uses the 
        /// big endian byte order.
        /// </summary>
        BigEndianUnicode = 1,

        /// <summary>
        /// The default encoding based on the system's code page.
        /// </summary>
        Default = 2,

        /// <summary>
        /// Encoding for the Unicode character set that uses the 
        /// little endian byte order.
        /// </summary>
        Unicode = 3,

        /// <summary>
        /// The UTF-7 encoding, which includes support for all 
        /// Unicode character values.
        /// </summary>
        UTF7 = 4,

        /// <summary>
        /// The UTF-8 encoding, which includes support for all 
        /// Unicode character values.
        /// </summary>
        UTF8 = 5
    }

    /// <summary>
    /// Lists the methods that can be used for true type font embedding in a PDF.
    /// </summary>
    public enum PDFFontEmbedType
    {
        /// <summary>
        /// Font objects will not be embedded in the PDF, and only the name of the font 
        /// will be used from the PDF to render the font in the viewer.
        /// </summary>
        None = 0,

        /// <summary>
        /// Font objects for currently used glyphs will be embedded in the PDF.
        /// </summary>
        Subset = 1,

        /// <summary>
        /// All the font objects will be embedded in the PDF.
        /// </summary>
        Full = 2,

        /// <summary>
        /// The font's own choice: subset for CID fonts.
        /// </summary>
        Default = 3
    }

    /// <summary>
    /// Lists the styles in which a font can rendered.
    /// </summary>
    public enum PDFFontStyle
    {
        /// <summary>
        /// Renders an underline beneath the current text.
        /// </summary>
        Underline = 1,

        /// <summary>
        /// Renders a stroked font with a one point line width.
        /// </summary>
        Stroke = 2,

        /// <summary>
        /// Renders an unstroked font.
        /// </summary>
        Fill = 4,

        /// <summary>
        /// Renders the font as both stroke and fill text.
        /// </summary>
        Stroke_And_Fill = 8,
    }

    /// <summary>
    /// Lists the text alignments that can be used for drawing strings
    /// </summary>
    public enum PDFAlignment
    {
        /// <summary>
        /// Text will be vertically or horizontally aligned to the left.
        /// </summary>
        Left = 0,

        /// <summary>
        /// Text will be vertically or horizontally aligned to the centre.
        /// </summary>
        Center = 1,

        /// <summary>
        /// Text will be horizontally aligned to the right.
        /// </summary>
        Right = 2,

        /// <summary>
        /// Non-uniform spacing will be used for horizontal evenly spread justification.
        /// This is only applicable in horizontal justification.
        /// </summary>
        Justified = 3
    }

    /// <summary>
    /// Lists the measurement units that can be used for measuring distances in a PDF.
    /// </summary>
    public enum PDFMeasurementUnit
    {
        /// <summary>
        /// Inches are measurement unit
        /// </summary>
        Inches = 0,

        /// <summary>
        /// Centimeters are measurement unit
        /// </summary>
        Centimeters = 1,

        /// <summary>
        /// Milimeters are measurement unit
        /// </summary>
        Millimeters = 2,

        /// <summary>
        /// Picas are measurement unit
        /// </summary>        
        Picas = 3,

        /// <summary>
        /// Points are measurement unit
        /// </summary>        
        Points = 4
    }

    /// <summary>
    /// Lists the margins and boundaries of the margin area that can be set for a PDF page
    /// </summary>
    public struct PageMargins
    {
        /// <summary>
        /// Sets the left margin
        /// </summary>
        public System.Single leftMargin;

        /// <summary>
        /// Sets the right margin
        /// </summary>
        public System.Single rightMargin;

        /// <summary>
        /// Sets the top margin
        /// </summary>
        public System.Single topMargin;

        /// <summary>
        /// Sets the bottom margin
        /// </summary>
        public System.Single bottomMargin;

        /// <summary>
        /// Sets the measurement unit in which the all the margins are set
        /// </summary>
        public PDFMeasurementUnit measurementUnit;

        /// <summary>
        /// Sets the height of the header area in the page
        /// </summary>
        public System.Single headerHeight;

        /// <summary>
        /// Sets the height of the footer area in the page
        /// </summary>
        public System.Single footerHeight;
    }

    /// <summary>
    /// Lists the PDF versions in which documents can be created.
    /// </summary>
    public enum PDFVersion
    {
        /// <summary>
        /// The document's version is PDF 1.4
        /// </summary>
        V1_4 = 4,

        /// <summary>
        /// The document's version is PDF 1.5
        /// </summary>
        V1_5 = 5,

        /// <summary>
        /// The document's version is PDF 1.6
        /// </summary>
        V1_6 = 6
    }

    public delegate void PasswordEventHandler(object sender, ref System.String password, ref System.Boolean continueLoading);

    public delegate void ReplaceVariableEventHandler(object sender, System.String variable, ref System.String newValue, ref System.Boolean replace);
}
