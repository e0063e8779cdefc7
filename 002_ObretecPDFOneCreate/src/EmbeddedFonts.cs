/*
 * Builds a PDF font from a TrueType font stream and turns strings into bytes for PDF output. Each
 * TrueTypeFont constructor loads a TrueTypeFontReader from the stream at offset 0 or at the offset
 * given, copies the reader's values into base-class properties, and then builds the font
 * descriptor dictionary from those properties. SetWidths scans UsedGlyphs for the lowest and
 * highest used codes in 0..255 and stores them in XHeight and MaxWidth. GetWidths, GetFirstChar,
 * GetLastChar and GetEmbeddedFontFile then all work on that range. The reader stays open for width
 * lookups and embedding until DisposeReader is called. TextBytesConverter picks a text encoding
 * from a ScaleMode value.
 */
using System;
using System.IO;
using System.Collections;

namespace Obretec.PDFOneCreate
{
    #region CLASS: TrueTypeFont : PdfFontBase
    internal class TrueTypeFont : PdfFontBase
    { 
        /// <summary>
        /// Kept after construction because GetWidth, GetPointSize, SetWidths and
        /// GetEmbeddedFontFile all read from it; DisposeReader releases it.
        /// </summary>
        internal TrueTypeFontReader reader;
        private PDFName fFlagsKey = new PDFName("Flags");

        internal TrueTypeFont( Stream fontStream, float size, ScaleMode encoding ) 
            : base(null, size, encoding )
        {
            reader = TrueTypeFontReader.Load(fontStream, 0L);
            Style = reader.StyleFlags;
            BaseFontName = reader.FontName;
            Ascent = reader.BoundingMinX;
            StemWidth = reader.Ascender;
            CapHeight = reader.CapHeight;
            Descent = reader.BoundingMinY;
            DefaultWidth = reader.FontFlags;
            FileInfo = new PDFArray(reader.GetBoundingBox());
            Leading = (int)reader.ItalicAngle;
            FontFlags = reader.MaxAdvanceWidth;
            // Must run after the property assignments above, because the dictionary entries are
            // built from those property values.
            GenerateDictionary();
        }

        internal TrueTypeFont( Stream fontStream, int style, float size, ScaleMode encoding ) 
            : base(null, style, size, encoding)
        {
            reader = TrueTypeFontReader.Load(fontStream, 0L);
            // The mask clears the 2 and 4 bits of the caller's style, so bold and italic come only
            // from the reader while other caller bits are kept. For example, style 7 with reader
            // flags 2 gives 2 | 1 = 3.
            Style = reader.StyleFlags | (style & ~6);
            BaseFontName = reader.FontName;
            Ascent = reader.BoundingMinX;
            StemWidth = reader.Ascender;
            CapHeight = reader.CapHeight;
            Descent = reader.BoundingMinY;
            DefaultWidth = reader.FontFlags;
            FileInfo = new PDFArray(reader.GetBoundingBox());
            Leading = (int)reader.ItalicAngle;
            FontFlags = reader.MaxAdvanceWidth;
            GenerateDictionary();
        }

        internal TrueTypeFont( Stream fontStream, float size, ScaleMode encoding, PDFFontEmbedType embedType ) : base(null, size, encoding, embedType)
        {
            reader = TrueTypeFontReader.Load(fontStream, 0L);
            Style = reader.StyleFlags;
            BaseFontName = reader.FontName;
            Ascent = reader.BoundingMinX;
            StemWidth = reader.Ascender;
            CapHeight = reader.CapHeight;
            Descent = reader.BoundingMinY;
            DefaultWidth = reader.FontFlags;
            FileInfo = new PDFArray(reader.GetBoundingBox());
            Leading = (int)reader.ItalicAngle;
            FontFlags = reader.MaxAdvanceWidth;
            GenerateDictionary();

            // Subset embedding sets a name prefix here, which GetBaseFontName later puts in front
            // of the font name.
            if ( embedType == PDFFontEmbedType.Subset )
                DoSubsetControl();
        }

        internal TrueTypeFont( Stream fontStream, int style, float size, ScaleMode encoding, PDFFontEmbedType embedType ) 
            : base(null, style, size, encoding, embedType)
        {
            reader = TrueTypeFontReader.Load(fontStream, 0L);
            Style = reader.StyleFlags | (style & ~6);
            BaseFontName = reader.FontName;
            Ascent = reader.BoundingMinX;
            StemWidth = reader.Ascender;
            CapHeight = reader.CapHeight;
            Descent = reader.BoundingMinY;
            DefaultWidth = reader.FontFlags;
            FileInfo = new PDFArray(reader.GetBoundingBox());
            Leading = (int)reader.ItalicAngle;
            FontFlags = reader.MaxAdvanceWidth;
            GenerateDictionary();

            if ( embedType == PDFFontEmbedType.Subset )
                DoSubsetControl();
        }

        internal TrueTypeFont( Stream fontStream, float size, ScaleMode encoding, long offset ) : base(null, size, encoding)
        {
            // The offset is passed to the reader, so the font can start partway into the stream
            // instead of at position 0.
            reader = TrueTypeFontReader.Load(fontStream, offset);
            Style = reader.StyleFlags;
            BaseFontName = reader.FontName;
            Ascent = reader.BoundingMinX;
            StemWidth = reader.Ascender;
            CapHeight = reader.CapHeight;
            Descent = reader.BoundingMinY;
            DefaultWidth = reader.FontFlags;
            FileInfo = new PDFArray(reader.GetBoundingBox());
            Leading = (int)reader.ItalicAngle;
            FontFlags = reader.MaxAdvanceWidth;
            GenerateDictionary();
        }

        internal TrueTypeFont( Stream fontStream, int style, float size, ScaleMode encoding, long offset ) 
            : base(null, style, size, encoding)
        {
            reader = TrueTypeFontReader.Load(fontStream, offset);
            Style = reader.StyleFlags | (style & ~6);
            BaseFontName = reader.FontName;
            Ascent = reader.BoundingMinX;
            StemWidth = reader.Ascender;
            CapHeight = reader.CapHeight;
            Descent = reader.BoundingMinY;
            DefaultWidth = reader.FontFlags;
            FileInfo = new PDFArray(reader.GetBoundingBox());
            Leading = (int)reader.ItalicAngle;
            FontFlags = reader.MaxAdvanceWidth;
            GenerateDictionary();
        }

        internal TrueTypeFont( Stream fontStream, float size, ScaleMode encoding, 
                                 PDFFontEmbedType embedType, long offset ) : 
                                 base(null, size, encoding, embedType)
        {
            reader = TrueTypeFontReader.Load(fontStream, offset);
            Style = reader.StyleFlags;
            BaseFontName = reader.FontName;
            Ascent = reader.BoundingMinX;
            StemWidth = reader.Ascender;
            CapHeight = reader.CapHeight;
            Descent = reader.BoundingMinY;
            DefaultWidth = reader.FontFlags;
            FileInfo = new PDFArray(reader.GetBoundingBox());
            Leading = (int)reader.ItalicAngle;
            FontFlags = reader.MaxAdvanceWidth;
            GenerateDictionary();

            if ( embedType == PDFFontEmbedType.Subset )
                DoSubsetControl();
        }

        internal TrueTypeFont( Stream fontStream, int style, float size, ScaleMode encoding, 
                                    PDFFontEmbedType embedType, long offset ) : base(null, style, size, encoding, embedType)
        {
            reader = TrueTypeFontReader.Load(fontStream, offset);
            Style = reader.StyleFlags | (style & ~6);
            BaseFontName = reader.FontName;
            Ascent = reader.BoundingMinX;
            StemWidth = reader.Ascender;
            CapHeight = reader.CapHeight;
            Descent = reader.BoundingMinY;
            FileInfo = new PDFArray(reader.GetBoundingBox());
            Leading = (int)reader.ItalicAngle;
            FontFlags = reader.MaxAdvanceWidth;
            // The same values as in the other constructors, assigned in a different order; none of
            // these assignments depends on another.
            DefaultWidth = reader.FontFlags;
            GenerateDictionary();

            if ( embedType == PDFFontEmbedType.Subset )
                DoSubsetControl();
        }

        /// <summary>
        /// Sets FontFileName to the repository's subset prefix, so FontFileName is non-null only
        /// for subset-embedded fonts.
        /// </summary>
        private void DoSubsetControl()
        {
            FontFileName = PDFFontRepository.SUBSET_PREFIX;
        }

        /// <summary>
        /// Builds a new descriptor each call from the current property values. The Flags entry
        /// comes from DefaultWidth and MaxWidth from FontFlags, matching the reader fields the
        /// constructors copied into those properties. AvgWidth and XHeight hold the constant 78 for
        /// every font.
        /// </summary>
        private void GenerateDictionary()
        {
            Hashtable htbl = new Hashtable();

            htbl[new PDFName("Type")] = new PDFName("Font");
            htbl[fFlagsKey] = new PDFInteger(DefaultWidth);
            htbl[fBoundingBoxKey] = FileInfo;
            htbl[fAscentKey] = new PDFInteger(Ascent);
            htbl[fDescentKey] = new PDFInteger(Descent);
            htbl[fCapHeightKey] = new PDFInteger(CapHeight);
            htbl[fStemVKey] = new PDFInteger(StemWidth);
            htbl[fMaxWidthKey] = new PDFInteger(FontFlags);
            htbl[fAvgWidthKey] = new PDFInteger(78);
            htbl[fXHeightKey] = new PDFInteger(78);
            htbl[fItalicAngleKey] = new PDFInteger(Leading);

            FontDescriptorDict = new PDFDictionary(htbl);
        }

        #region PdfFontBase Members

        public override void SetStyle( int style )
        {
        }

        /// <summary>
        /// Appends a style suffix only when Style equals exactly 2, 4 or 6. Any other value, such
        /// as 3 from a caller style bit 1 combined with reader bold, gets no suffix. For example, a
        /// bold font named Arial gives "Arial,Bold", and the subset prefix is then put in front of
        /// that.
        /// </summary>
        public override string GetBaseFontName()
        {
            string baseFontName = BaseFontName;
            
            switch ( Style )
            {
                case 2 : //FONTNAME+BOLD
                    baseFontName += HEADER_DELIM+BOLD;
                    break;

                case 4 : //FONTNAME+ITALIC
                    baseFontName += HEADER_DELIM+ITALIC;
                    break;

                case 6 : //FONTNAME+BOLD+ITALIC
                    baseFontName += HEADER_DELIM+BOLD+ITALIC;
                    break;
            }

            if ( FontFileName != null )
                return FontFileName + baseFontName;
            
            return baseFontName;
        }

        internal override PDFDictionary GetFontDescriptorDict()
        {
            return FontDescriptorDict;      
        }

        /// <summary>
        /// Returns the array that SetWidths filled; before SetWidths runs, this is whatever the
        /// base class holds.
        /// </summary>
        public override int[] GetWidths()
        {
            return CharWidths;
        }

        public override int GetWidth( char c )
        {
            return reader.GetCharWidth(c);
        }

        /// <summary>
        /// Adds up the per-character widths from the reader, so an empty string gives 0.
        /// </summary>
        public override int GetWidth( string text )
        {
            int totalwidth = 0;
 
            for (int i=0;i<text.Length; ++i)
                totalwidth = totalwidth + GetWidth(text[i]);

            return totalwidth;
        }

        /// <summary>
        /// Treats the reader's width as thousandths of the font size before converting. For
        /// example, width 500 at FontSize 12 gives 500*0.001*12 = 6, which is passed to
        /// ConvertToPoints with the unit.
        /// </summary>
        public override double GetWidth( char c, PDFMeasurementUnit mu )
        {
            return PdfConverter.ConvertToPoints(mu, GetWidth(c)*0.001f*FontSize);
        }

        /// <summary>
        /// Each character is converted separately and the results are added, which gives the same
        /// total as converting the summed width.
        /// </summary>
        public override double GetWidth( string text, PDFMeasurementUnit mu )
        {
            double totalwidth = 0;

            for (int i=0;i<text.Length; ++i)
                totalwidth = totalwidth + GetWidth(text[i],mu);

            return totalwidth;
        }

        public override int GetUnderlinePosition()
        {
            return 100;
        }

        public override int	GetUnderlineThickness()
        {
           return 50;
        }

        /// <summary>
        /// Returns the lowest used code that SetWidths stored in XHeight.
        /// </summary>
        public int GetFirstChar()
        {
            return XHeight;
        }

        /// <summary>
        /// Returns the highest used code that SetWidths stored in MaxWidth.
        /// </summary>
        public int GetLastChar()
        {
            return MaxWidth;
        }

        /// <summary>
        /// Scales FontSize by the reader's LineSpacing unless that is 0, then converts from a
        /// 96-per-inch value to a 72-per-inch value. For example, LineSpacing 0 and FontSize 12
        /// give 12/96*72 = 9.
        /// </summary>
        public double GetPointSize()
        {
            double scalefactor = reader.LineSpacing;

            double unitsperem;

            if ( scalefactor != 0 )
                unitsperem = scalefactor * FontSize;
            else
                unitsperem = FontSize;
           
            return ( (unitsperem/96d)*72 );
        }

        /// <summary>
        /// Returns null for PDFFontEmbedType.None. Otherwise the reader builds the stream from
        /// UsedGlyphs and the XHeight..MaxWidth range, so SetWidths should have set that range
        /// first.
        /// </summary>
        internal override PDFStream GetEmbeddedFontFile(PDFFontEmbedType embedType)
        {
            if ( embedType == PDFFontEmbedType.None )
                return null;
            else 
                return reader.CreateFontStream(embedType, UsedGlyphs, XHeight, MaxWidth);
        }

        /// <summary>
        /// UsedGlyphs is indexed from 0 to 255, so it needs at least 256 entries. For example, if
        /// only codes 32 and 122 are used, XHeight becomes 32 and MaxWidth becomes 122.
        /// </summary>
        public override void SetWidths() 
        {
            XHeight = 0;

            while ( XHeight <= 255 )
            {
                if (UsedGlyphs[XHeight] == 0)
                {
                    XHeight++;
                    continue;
                }
                else
                   break;
            }

            // The downward scan stops at XHeight, so it never passes below the first used code
            // found above.
            MaxWidth = 255;

            while ( MaxWidth >= XHeight )
            {
                if (UsedGlyphs[MaxWidth] == 0)
                {
                    MaxWidth--;
                    continue;
                }
                else
                    break;
            }

            // If no glyph is used, XHeight ends at 256 and the second loop never runs. Both are
            // then set to 255, so the width request covers a single code.
            if ( XHeight > 255 ) // null string .. apply default
            {
                XHeight = 255;
                MaxWidth = 255;
            }

            // The width array covers only the codes from XHeight to MaxWidth, inclusive.
            CharWidths = reader.GetCharWidths(XHeight, MaxWidth);
  
        }

        public override object Clone()
        {
            // The cast throws InvalidCastException if the base clone is not a TrueTypeFont.
            return (TrueTypeFont)base.Clone();
        }
        #endregion

        /// <summary>
        /// Call this only when width lookups and embedding are finished, since those methods read
        /// from the reader.
        /// </summary>
        public void DisposeReader()
        {
            reader.Dispose();
        }

        private static PDFName fBoundingBoxKey = new PDFName("FontBBox");
        private static PDFName fAscentKey = new PDFName("Ascent");
        private static PDFName fDescentKey = new PDFName("Descent");
        private static PDFName fCapHeightKey = new PDFName("CapHeight");
        private static PDFName fStemVKey = new PDFName("StemV");
        private static PDFName fMaxWidthKey = new PDFName("MaxWidth");
        private static PDFName fAvgWidthKey = new PDFName("AvgWidth");
        private static PDFName fXHeightKey = new PDFName("XHeight");
        private static PDFName fItalicAngleKey = new PDFName("ItalicAngle");
        private static string ITALIC = "Italic";
        private static string BOLD = "Bold";
        private static string HEADER_DELIM = ",";
    }
    #endregion

    #region class TextBytesConverter
    internal class TextBytesConverter
    {
        /// <summary>
        /// Chosen once in the constructor and used for every later ToBytes call.
        /// </summary>
        System.Text.Encoding fEncoding;

        /// <summary>
        /// ASCII encoding turns each character outside the ASCII range into '?'.
        /// </summary>
        public TextBytesConverter()
        {
            fEncoding = System.Text.Encoding.ASCII;
        }

        /// <summary>
        /// Only ScaleMode.Auto selects ASCII; every other value gives big-endian UTF-16, which uses
        /// two bytes per character.
        /// </summary>
        public TextBytesConverter(ScaleMode encoding)
        {
            switch (encoding)
            {
                case ScaleMode.Auto:
                    fEncoding = System.Text.Encoding.ASCII;
                    break;

                default:
                    fEncoding = System.Text.Encoding.BigEndianUnicode;
                    break;
            }
        }

        public byte[] ToBytes(string stringValue)
        {
            return fEncoding.GetBytes(stringValue);
        }
    }
    #endregion
}
