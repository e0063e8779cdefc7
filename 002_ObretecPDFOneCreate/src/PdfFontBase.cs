/*
 * Builds PDF font objects from GDI fonts. Create gets the raw font file from Windows through
 * ReadFontBytes. When that data is a font collection, it uses TableDirectoryReader to find the
 * offset of the font whose name matches. It then hands the bytes to TrueTypeFont or CidFont. The
 * base class holds metrics, width tables and a 256-slot record of used byte codes, which
 * UpdateGlyphList and CopyWidthsFrom fill in; most other virtual members return null, zero or an
 * empty string until a subclass overrides them.
 */
using System;
using System.Drawing;
using System.Collections;
using System.Runtime.InteropServices;

namespace Obretec.PDFOneCreate
{
    /// <summary>
    /// Specifies the base class to derive all font classes
    /// </summary>
    internal class PdfFontBase: ICloneable
    {        
        internal const int FontKindType1 = 1;
        internal const int FontKindTrueType = 2;
        internal const int FontKindType3 = 3;
        internal const int FontKindCidType0 = 4;
        internal const int FontKindCidType2 = 5;

        /// <summary>
        /// The flag values are distinct powers of two, so several can be combined with bitwise OR
        /// and tested with AND; for example bold italic is 16 | 32 = 48.
        /// </summary>
        internal const int FlagFixedPitch = 1;
        internal const int FlagSerif = 2;
        internal const int FlagSymbolic = 4;
        internal const int FlagScript = 8;
        internal const int FlagBold = 16;
        internal const int FlagItalic = 32;

        /// <summary>
        /// Shared lookup from font subtype and dictionary key names to integer ids 1 through 17,
        /// filled once by the static constructor.
        /// </summary>
        internal static Hashtable TableIdMap;

        internal ScaleMode Encoding;

        internal string BaseFontName;
        internal float FontSize;
        internal int Style;
        internal PDFDictionary FontDescriptorDict;

        internal int[] CharWidths;
        internal int DefaultWidth;
        internal PDFArray FileInfo;

        internal int Ascent;
        internal int Descent;
        internal int CapHeight;
        internal int StemWidth;
        internal int FontFlags;
        internal int Leading;
        internal int XHeight;
        internal int MaxWidth;
        internal int[] UsedGlyphs;

        internal string FontFileName;

        #region General Methods

        #region Private Members
        static PdfFontBase()
        {
            TableIdMap = new Hashtable();
            TableIdMap[string.Intern("Type1")] = 1;
            TableIdMap[string.Intern("MMType1")] = 2;
            TableIdMap[string.Intern("Type3")] = 3;
            TableIdMap[string.Intern("TrueType")] = 4;
            TableIdMap[string.Intern("Type0")] = 5;
            TableIdMap[string.Intern("CIDFontType0")] = 6;
            TableIdMap[string.Intern("CIDFontType2")] = 7;
            TableIdMap[string.Intern("MMCIDType1")] = 8;
            TableIdMap[string.Intern("CIDFontType3")] = 9;
            TableIdMap[string.Intern("Subtype")] = 10;
            TableIdMap[string.Intern("Encoding")] = 11;
            TableIdMap[string.Intern("Widths")] = 12;
            TableIdMap[string.Intern("BaseFont")] = 13;
            TableIdMap[string.Intern("DW")] = 14;
            TableIdMap[string.Intern("DescendantFonts")] = 15;
            TableIdMap[string.Intern("W")] = FlagBold;
            TableIdMap[string.Intern("ToUnicode")] = 17;
        }
        #endregion

        #region Internal Methods
        internal static PdfFontBase Create(Font font, float fontSize, ScaleMode encoding, PDFFontEmbedType embedType)
        {
            return Create(font, 0, fontSize, encoding, embedType);
        }
        #endregion

        #region Public Methods
        /// <summary>
        /// Chooses the font class from the encoding: the default ScaleMode value gives a
        /// TrueTypeFont and any other value gives a CidFont. For a collection, the style and the
        /// offset of the matching font are passed on; for a single font file, neither is.
        /// </summary>
        public static PdfFontBase Create(Font font, int style, float fontSize, ScaleMode encoding, PDFFontEmbedType embedType)
        {
            Boolean isCollection = false;
            System.IO.MemoryStream fontStream = ReadFontBytes(font, ref isCollection);

            if (isCollection)
            {
                // Open copies the bytes into its own buffer, so disposing the directory right
                // after the lookup leaves fontStream usable by the font constructor. If no font in
                // the collection is named font.Name, FindTable falls back to the first font's
                // offset.
                TableDirectoryReader directory = TableDirectoryReader.Open(fontStream);
                long tableOffset = directory.FindTable(font.Name);
                directory.Dispose();

                if (encoding == default(ScaleMode))
                    return new TrueTypeFont(fontStream, style, fontSize, encoding, embedType, tableOffset);
                return new CidFont(fontStream, style, fontSize, encoding, embedType, tableOffset);
            }

            if (encoding == default(ScaleMode))
                return new TrueTypeFont(fontStream, fontSize, encoding, embedType);
            return new CidFont(fontStream, fontSize, encoding, embedType);
        }
        #endregion

        #endregion

        #region Constructors
        /// <summary>
        /// Negative sizes are stored as their absolute value, so -12 becomes 12, and this overload
        /// sets Style to 1. UsedGlyphs gets one slot per byte code, 0 to 255, each starting at 0.
        /// </summary>
        internal PdfFontBase(String name, Single fontSize, ScaleMode encoding)
        {
            this.BaseFontName = name;
            this.FontSize = (fontSize >= 0 ? fontSize : -(fontSize));
            this.Style = 1;
            this.Encoding = encoding;
            this.UsedGlyphs = new Int32[256];
        }

        internal PdfFontBase(String name, Int32 style, Single fontSize, ScaleMode encoding)
        {
            this.BaseFontName = name;
            this.FontSize = (fontSize >= 0 ? fontSize : -(fontSize));
            this.Style = style;
            this.Encoding = encoding;
            this.UsedGlyphs = new Int32[256];
        }

        internal PdfFontBase(String name, Single fontSize, ScaleMode encoding, PDFFontEmbedType embedType)
        {
            this.BaseFontName = name;
            this.FontSize = (fontSize >= 0 ? fontSize : -(fontSize));
            this.Style = 1;
            this.Encoding = encoding;
            this.UsedGlyphs = new Int32[256];
        }

        internal PdfFontBase(String name, Int32 style, Single fontSize, ScaleMode encoding, PDFFontEmbedType embedType)
        {
            this.BaseFontName = name;
            this.FontSize = (fontSize >= 0 ? fontSize : -(fontSize));
            this.Style = style;
            this.Encoding = encoding;
            this.UsedGlyphs = new Int32[256];
        }
        #endregion

        #region Virtual Methods
        /// <summary>
        /// SetWidths and the other members below that do nothing or return null, zero or an empty
        /// string are defaults that a subclass overrides.
        /// </summary>
        public virtual void SetWidths()
        {
        }

        public virtual PDFDictionary GetDescendantDict()
        {
            return null;
        }

        public virtual PDFStream GetToUnicodeCMAP()
        {
            return null;
        }

        /// <summary>
        /// Encodes the text with a TextBytesConverter set to ScaleMode.Auto and marks each
        /// resulting byte value as used in the 256-slot table. It returns the encoded bytes; when
        /// the converter gives null, nothing is marked and null is returned.
        /// </summary>
        public virtual byte[] UpdateGlyphList(String text)
        {
            byte[] bytes = new TextBytesConverter(ScaleMode.Auto).ToBytes(text);
            if (bytes != null)
            {
                for (Int32 index = 0; index < bytes.Length; index++)
                    this.UsedGlyphs[(bytes[index] & 0xFF)] = 1;
            }
            return bytes;
        }

        public virtual void CopyWidthsFrom(PDFTrueTypeFont source)
        {
            // Merges the source font's used-code marks into this font's: slots marked 1 in the
            // source are set here, and slots already marked here are never cleared. Nothing
            // happens when the source has no array or shares this font's array.
            Int32[] sourceGlyphs = source.fontUtil.UsedGlyphs;
            if (sourceGlyphs == null || sourceGlyphs == this.UsedGlyphs)
                return;

            for (int index = 0; index < sourceGlyphs.Length; index++)
            {
                if (sourceGlyphs[index] == 1)
                    this.UsedGlyphs[index] = 1;
            }
        }

        public virtual String GetBaseFontName()
        {
            return "";
        }

        public virtual void SetStyle(int style)
        {
        }

        internal virtual PDFDictionary GetFontDescriptorDict()
        {
            return null;
        }

        public virtual Int32[] GetWidths()
        {
            return null;
        }

        public virtual Int32 GetWidth(Char c)
        {
            return 0;
        }

        public virtual Int32 GetWidth(String text)
        {
            return 0;
        }

        public virtual double GetWidth(Char c, PDFMeasurementUnit mu)
        {
            return 0.0;
        }

        public virtual double GetWidth(String text, PDFMeasurementUnit mu)
        {
            return 0.0;
        }

        public virtual double GetWidth(String text, PDFMeasurementUnit mu, bool excludeEndSpaces)
        {
            Int32 length = text.Length;
            if (length == 0)
                return 0.0;
            if (!excludeEndSpaces)
                return GetWidth(text, mu);

            // Walks back from the end past whitespace and then measures one character more than
            // the last index reached. For "ab  " it stops at index 1 and measures "ab". For an
            // all-whitespace string such as "  " it stops at index 0 and measures " ", so the
            // first character is kept.
            Char lastChar;
            do
            {
                lastChar = text[--length];
            }
            while (Char.IsWhiteSpace(lastChar) && length > 0);

            return GetWidth(text.Substring(0, length + 1), mu);
        }

        public virtual Int32 GetUnderlinePosition()
        {
            return 0;
        }

        public virtual Int32 GetUnderlineThickness()
        {
            return 0;
        }
        #endregion

        #region Non-public Virtual Methods
        internal virtual PDFStream GetEmbeddedFontFile(PDFFontEmbedType embedType)
        {
            return null;
        }
        #endregion

        #region Private Methods
        #region API Calls
        [System.Runtime.InteropServices.DllImport("gdi32.dll")]
        static extern IntPtr GetFontData(IntPtr hDC, int table, int offset,
           [In, Out] byte[] buffer, int length);

        [System.Runtime.InteropServices.DllImport("user32.dll")]
        static extern void ReleaseDC(IntPtr hWnd, IntPtr hDC);

        [System.Runtime.InteropServices.DllImport("user32.dll")]
        static extern IntPtr GetDC(IntPtr hwnd);

        [System.Runtime.InteropServices.DllImport("gdi32.dll")]
        static extern IntPtr SelectObject(IntPtr hdc, IntPtr obj);

        [System.Runtime.InteropServices.DllImport("gdi32.dll")]
        static extern IntPtr DeleteObject(IntPtr obj);
        #endregion
        #endregion

        #region Font Data

        /// <summary>
        /// Reads the font file behind a GDI font through a screen device context. Each GetFontData
        /// request is made twice: first with no buffer and length 0 to learn the size, then with a
        /// buffer of that size. The collection tag is tried first, and a positive size sets
        /// isCollection. Otherwise table 0 from offset 0 returns the whole single font file.
        /// </summary>
        internal static  System.IO.MemoryStream ReadFontBytes(Font font, ref Boolean isCollection)
        {
            byte[] fontBytes = null;
            IntPtr hdc = GetDC(IntPtr.Zero);
            IntPtr hFont = font.ToHfont();
            IntPtr oldFont = SelectObject(hdc, hFont);

            IntPtr collectionSize = GetFontData(hdc, 0x66637474, 0, fontBytes, 0);
            // unchecked keeps the pointer-sized result from throwing when it is narrowed to int.
            int size = unchecked((int)collectionSize.ToInt64());
            if (size > 0)
            {
                isCollection = true;
                fontBytes = new byte[size];
                GetFontData(hdc, 0x66637474, 0, fontBytes, size);
            }
            else
            {
                IntPtr fontSize = GetFontData(hdc, 0, 0, fontBytes, 0);
                size = unchecked((int)fontSize.ToInt64());
                fontBytes = new byte[size];
                GetFontData(hdc, 0, 0, fontBytes, size);
            }

            // The old font is selected back before the GDI font handle is deleted, so the handle
            // is never deleted while still selected into the device context.
            SelectObject(hdc, oldFont);
            DeleteObject(hFont);
            ReleaseDC(IntPtr.Zero, hdc);

            // The returned stream is left positioned after the written bytes, and
            // TableDirectoryReader.Open rewinds it before reading. The writer is not closed, since
            // closing a BinaryWriter also closes its stream.
            System.IO.MemoryStream fontStream = new System.IO.MemoryStream();
            System.IO.BinaryWriter writer = new System.IO.BinaryWriter(fontStream);
            writer.Write(fontBytes);
            return fontStream;
        }
        #endregion

        #region ICloneable Members

        /// <summary>
        /// MemberwiseClone is shallow, so the clone shares arrays such as UsedGlyphs and
        /// CharWidths, and the dictionaries, with the original; marking a glyph on one shows in the
        /// other.
        /// </summary>
        public virtual Object Clone()
        {
            PdfFontBase clone = (PdfFontBase)this.MemberwiseClone();
            return clone;
        }

        #endregion

        /// <summary>
        /// Orders int arrays by their first element only, in ascending order; arrays whose first
        /// elements are equal compare as 0 whatever follows. Anything other than an int array makes
        /// the casts throw InvalidCastException.
        /// </summary>
        internal class WidthComparer : IComparer
        {
            #region IComparer Members

            public int Compare(object x, object y)
            {
                int first = ((int[])x)[0];
                int second = ((int[])y)[0];

                if (first < second)
                    return -1;
                if (first != second)
                    return 1;
                return 0;
            }

            #endregion
        }
    }
}
