/*
 * Parses a TrueType font held in memory into the metrics, character maps and glyph locations
 * needed to describe and embed it in a PDF. Load copies the whole input stream into FontData and
 * reads the table directory into a tag-keyed lookup. ReadAllTables then reads the tables in a
 * fixed order, because later readers use values set by earlier ones, and Load finishes by reading
 * the PostScript name. All readers share one BinaryReader, seek to an absolute position before
 * reading, and swap the byte order of each value read. Public properties scale font units to a
 * 1000-unit grid by dividing by headTable.Top, and the CreateFontStream overloads hand the
 * directory and loca offsets to TrueTypeSubsetter to build the embedded font stream.
 */
using System;
using System.IO;
using System.Text;
using System.Collections;
using System.Drawing;
using DevelopDotNet.Compression;

namespace Obretec.PDFOneCreate
{
    /// <summary>
    /// Owns FontData and Reader for its lifetime. Every reading method goes through Reader, so none
    /// of them can be used after Dispose.
    /// </summary>
    internal sealed class TrueTypeFontReader : IDisposable
    {
        /// <summary>
        /// Values from the Os2Tag table. Width is its first 16-bit value, Offset decides whether
        /// CreateFontStream builds a stream, and Depth, Columns, Level, Length, Checksum and
        /// Version feed the scaled metric properties.
        /// </summary>
        private PageLayoutData os2Table;
        /// <summary>
        /// Values from the HeadTag table. Top is the divisor used to scale every metric to 1000
        /// units, so it must be read before any scaled property or width is computed.
        /// </summary>
        private TextRunInfo headTable;
        /// <summary>
        /// Values from the HheaTag table. Total sets how many glyph widths are read, Sequence feeds
        /// MaxAdvanceWidth, and Code and Mode give the italic angle when there is no PostTag table.
        /// </summary>
        private StreamDescriptor hheaTable;
        /// <summary>
        /// Maps a four-byte tag string to a long[3] holding the table's offset at index 0, its
        /// length at 1 and its checksum at 2. Offsets are absolute positions in FontData.
        /// </summary>
        private Hashtable tableDirectory;

        /// <summary>
        /// Holds the entire font file. The table readers and TrueTypeSubsetter both work from this
        /// copy rather than from the caller's stream.
        /// </summary>
        internal MemoryStream FontData;
        internal BinaryReader Reader;

        /// <summary>
        /// Both maps key a character code to int[] { glyph index, scaled width }. PrimaryCmap, when
        /// set, is consulted alone; FallbackCmap is used only when PrimaryCmap is null.
        /// </summary>
        internal Hashtable FallbackCmap;
        internal Hashtable PrimaryCmap;

        /// <summary>
        /// Set when the cmap lists a platform 3, encoding 0 subtable. It narrows format 4 keys to
        /// their low byte and selects the symbolic bit in FontFlags.
        /// </summary>
        internal bool IsSymbolic; // symbolic font

        /// <summary>
        /// Advance widths indexed by glyph, already scaled to 1000 units per headTable.Top.
        /// ReadHmtxTable fills this before any cmap is read, because cmap entries look their widths
        /// up here.
        /// </summary>
        private int[] glyphWidths;
        /// <summary>
        /// Byte offsets of glyph data within the GlyfTag table; glyph i spans locaOffsets[i] to
        /// locaOffsets[i + 1]. Stays null when the font has no LocaTag table.
        /// </summary>
        private int[] locaOffsets;
        /// <summary>
        /// True when the last value read by ReadHeadTable is 0, in which case loca entries are
        /// 16-bit halves of the real offsets.
        /// </summary>
        private bool shortLocaFormat;
        /// <summary>
        /// Raw 32-bit value from the PostTag table; any nonzero value adds 1 to FontFlags.
        /// </summary>
        internal long FixedPitch;
        private short underlinePosition;
        private short underlineThickness;
        private double italicAngle;
        internal string PostScriptName; // post script font name

        /// <summary>
        /// Leaves every table unset. Load is the path that fills them, in the order their readers
        /// depend on.
        /// </summary>
        internal TrueTypeFontReader()
        {
        }

        /// <summary>
        /// Copies stream.Length bytes starting from position 0, so the stream must support seeking.
        /// The offset locates the table directory inside that copy, while the table offsets it
        /// lists are used from the start of the copy.
        /// </summary>
        public static TrueTypeFontReader Load(Stream stream, long offset)
        {
            TrueTypeFontReader font = new TrueTypeFontReader();

            byte[] data = new byte[stream.Length];
            stream.Position = 0;
            stream.Read(data, 0, data.Length);
            font.FontData = new MemoryStream(data);
            // Reader is created without an encoding argument, so ReadChar decodes UTF-8;
            // ReadFontName depends on this.
            font.Reader = new BinaryReader(font.FontData);

            // The directory must be read first, since every table reader looks up its position in
            // tableDirectory.
            font.ReadTableDirectory(offset);
            font.ReadAllTables();
            font.PostScriptName = font.ReadFontName();
            return font;
        }

        /// <summary>
        /// Reads the table directory of a TTF file.
        /// </summary>
        /// <param name="offset">Origin of the TTF file within stream.</param>
        internal void ReadTableDirectory(long offset)
        {
            Reader.BaseStream.Seek(offset, SeekOrigin.Begin);

            // Skips the 4-byte version and reads the table count, then skips the three 16-bit
            // search fields that precede the 16-byte records.
            Reader.ReadBytes(4);
            int tableCount = PdfConverter.SwapEndianness(Reader.ReadUInt16());
            tableDirectory = new Hashtable();

            Reader.ReadBytes(6);
            byte[] tagBytes = new byte[4];

            for (int i = 0; i < tableCount; i++)
            {
                Reader.Read(tagBytes, 0, tagBytes.Length);
                string tag = PdfConverter.BytesToString(tagBytes);
                long[] tableEntry = new long[3];

                // Each record holds the tag, checksum, offset and length in that order. The first
                // 32-bit value therefore goes to index 2 and the next two go to indexes 0 and 1.
                tableEntry[2] = PdfConverter.SwapEndianness(Reader.ReadUInt32() & 0xFFFFFFFF);
                tableEntry[0] = PdfConverter.SwapEndianness(Reader.ReadUInt32() & 0xFFFFFFFF);
                tableEntry[1] = PdfConverter.SwapEndianness(Reader.ReadUInt32() & 0xFFFFFFFF);

                // A repeated tag overwrites the earlier record, so the last one wins.
                tableDirectory[tag] = tableEntry;
            }
        }

        private void ReadAllTables()
        {
            // This order is required. Loca needs shortLocaFormat from the head read, and the
            // Os2Tag read can fall back on headTable.Top. Hmtx needs hheaTable.Total and
            // headTable.Top, each cmap entry calls GetGlyphWidth, and the post fallback uses
            // hheaTable.
            ReadHeadTable();
            ReadHheaTable();
            ReadLocaTable();
            ReadOs2Table();
            ReadHmtxTable();
            ReadCmapTable();
            ReadPostTable();
        }

        private void ReadHeadTable()
        {
            headTable = new TextRunInfo();
            long[] tableEntry = (long[])tableDirectory[HeadTag];

            // A missing table here is fatal, because every scaled metric divides by headTable.Top.
            if (tableEntry == null)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1881435086))));

            Reader.BaseStream.Seek(tableEntry[0], SeekOrigin.Begin);
            // Skips 16 bytes to reach the value stored in Left, followed by Top. After 16 more
            // bytes come the four signed values that GetBoundingBox scales, then Count, whose low
            // bits StyleFlags and FontFlags read.
            Reader.BaseStream.Seek(16, SeekOrigin.Current);
            headTable.Left = PdfConverter.SwapEndianness(Reader.ReadUInt16());
            headTable.Top = PdfConverter.SwapEndianness(Reader.ReadUInt16());
            Reader.BaseStream.Seek(16, SeekOrigin.Current);
            headTable.Weight = PdfConverter.SwapEndianness(Reader.ReadInt16());
            headTable.Style = PdfConverter.SwapEndianness(Reader.ReadInt16());
            headTable.Alignment = PdfConverter.SwapEndianness(Reader.ReadInt16());
            headTable.Spacing = PdfConverter.SwapEndianness(Reader.ReadInt16());
            headTable.Count = PdfConverter.SwapEndianness((int)Reader.ReadUInt16());
            Reader.ReadBytes(4);
            // Two 16-bit values are skipped before the format value; a value of 0 selects the
            // 16-bit loca layout.
            shortLocaFormat = PdfConverter.SwapEndianness(Reader.ReadUInt16()) == 0;
        }

        private void ReadLocaTable()
        {
            long[] tableEntry = (long[])tableDirectory[LocaTag];

            // Without this table locaOffsets stays null. HasGlyph then returns false, and
            // embedding passes the null on to TrueTypeSubsetter.
            if (tableEntry == null)
                return;

            Reader.BaseStream.Seek(tableEntry[0], SeekOrigin.Begin);

            // The declared length is clamped to the bytes remaining after the table's offset, so a
            // length running past the end of FontData only shortens the array. An offset past the
            // end yields zero entries.
            long available = Math.Max(0, Reader.BaseStream.Length - tableEntry[0]);
            long tableLength = Math.Min(tableEntry[1], available);

            if (!shortLocaFormat)
            {
                // 32-bit entries are stored offsets as they are; for example, a 400-byte table
                // gives 100 offsets.
                int count = (int)(tableLength / 4);
                locaOffsets = new int[count];

                for (int i = 0; i < locaOffsets.Length; i++)
                    locaOffsets[i] = PdfConverter.SwapEndianness(Reader.ReadInt32());
            }
            else
            {
                // 16-bit entries hold half the real offset, so a stored 150 becomes 300; a
                // 200-byte table gives 100 offsets.
                int count = (int)(tableLength / 2);
                locaOffsets = new int[count];

                for (int i = 0; i < locaOffsets.Length; i++)
                    locaOffsets[i] = PdfConverter.SwapEndianness(Reader.ReadUInt16()) * 2;
            }
        }

        private void ReadOs2Table()
        {
            os2Table = new PageLayoutData();

            long[] tableEntry = (long[])tableDirectory[Os2Tag];

            if (tableEntry == null)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1282208915))));

            Reader.BaseStream.Seek(tableEntry[0], SeekOrigin.Begin);
            // Width decides further down whether Level is read from the table or estimated.
            os2Table.Width = PdfConverter.SwapEndianness(Reader.ReadUInt16());
            os2Table.Version = PdfConverter.SwapEndianness(Reader.ReadInt16());
            Reader.ReadBytes(4);
            // Both CreateFontStream overloads compare Offset with 2 and return null instead of
            // embedding when it matches.
            os2Table.Offset = PdfConverter.SwapEndianness(Reader.ReadUInt16());
            // Skips 54 bytes and two more 16-bit values to reach the signed pair stored in Depth
            // and Columns, which BoundingMinX and BoundingMinY scale.
            Reader.ReadBytes(54);
            Reader.ReadUInt16();
            Reader.ReadUInt16();
            os2Table.Depth = PdfConverter.SwapEndianness(Reader.ReadInt16());
            os2Table.Columns = PdfConverter.SwapEndianness(Reader.ReadInt16());
            Reader.ReadBytes(2);
            // Length and Checksum are the two unsigned values that LineSpacing adds.
            os2Table.Length = PdfConverter.SwapEndianness(Reader.ReadUInt16());
            os2Table.Checksum = PdfConverter.SwapEndianness(Reader.ReadUInt16());

            // Only when Width is above 1 is the extra value read into Level; 10 bytes lie between
            // it and Checksum.
            if (os2Table.Width > 1)
            {
                Reader.ReadBytes(10);
                os2Table.Level = PdfConverter.SwapEndianness(Reader.ReadInt16());
            }
            else
            {
                // Otherwise Level is estimated from headTable.Top, which is why ReadHeadTable must
                // run first. For example, Top 2048 gives 0.7 * 2048 = 1433.6, stored as 1433.
                os2Table.Level = (short)System.Math.Abs(0.7 * headTable.Top);
            }
        }

        private void ReadHheaTable()
        {
            hheaTable = new StreamDescriptor();

            long[] tableEntry = (long[])tableDirectory[HheaTag];

            if (tableEntry == null)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 917818600))));

            Reader.BaseStream.Seek(tableEntry[0], SeekOrigin.Begin);
            // Sequence sits at byte 10 of the table, Code and Mode at bytes 18 and 20, and Total
            // at byte 34.
            Reader.ReadBytes(10);
            hheaTable.Sequence = PdfConverter.SwapEndianness(Reader.ReadUInt16());
            Reader.ReadBytes(6);
            hheaTable.Code = PdfConverter.SwapEndianness(Reader.ReadInt16());
            hheaTable.Mode = PdfConverter.SwapEndianness(Reader.ReadInt16());
            Reader.ReadBytes(12);
            hheaTable.Total = PdfConverter.SwapEndianness(Reader.ReadUInt16());
        }

        /// <summary>
        /// Each metric pair is a 16-bit width followed by a 16-bit value that is skipped. Widths
        /// are scaled as width * 1000 / headTable.Top, so 1024 with Top 2048 gives 500. The array
        /// is also kept in glyphWidths, which is what the rest of the class uses.
        /// </summary>
        private int[] ReadHmtxTable()
        {
            long[] tableEntry = (long[])tableDirectory[HmtxTag];

            if (tableEntry == null)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 961876867))));

            long metricsLength = tableEntry[1];
            long[] maxpEntry = (long[])tableDirectory[MaxpTag];

            if (maxpEntry != null)
            {
                // The 16-bit value four bytes into the MaxpTag table is taken as the glyph count.
                Reader.BaseStream.Seek(maxpEntry[0] + 4, SeekOrigin.Begin);
                int glyphCount = PdfConverter.SwapEndianness(Reader.ReadUInt16());

                // leave out the trailing left side bearings
                metricsLength -= System.Math.Abs(glyphCount - hheaTable.Total) * 2;
                // Example: 300 glyphs, Total 250 and a 1100-byte table. 1100 - 50 * 2 = 1000
                // bytes, exactly the 250 four-byte pairs, so metricsEnd stops the loop there.
                long metricsEnd = tableEntry[0] + metricsLength;

                glyphWidths = new int[hheaTable.Total];
                Reader.BaseStream.Seek(tableEntry[0], SeekOrigin.Begin);

                // A 4-byte remainder means there is a single pair, and its width is copied into
                // all Total slots.
                if (metricsLength == 4)
                {
                    int width = PdfConverter.SwapEndianness(Reader.ReadUInt16());

                    for (int i = 0; i < hheaTable.Total; i++)
                        glyphWidths[i] = width * 1000 / headTable.Top;
                }
                else
                {
                    int index = 0;

                    // The loop stops at whichever comes first, the end of the pairs or the end of
                    // the array. A short table leaves the later widths at 0.
                    while (Reader.BaseStream.Position < metricsEnd && index < glyphWidths.Length)
                    {
                        glyphWidths[index] = PdfConverter.SwapEndianness(Reader.ReadUInt16()) * 1000 / headTable.Top;
                        Reader.ReadInt16();
                        index++;
                    }
                }
            }
            else
            {
                // Without the count table, Total pairs are read from the table start with no end
                // check.
                glyphWidths = new int[hheaTable.Total];
                Reader.BaseStream.Seek(tableEntry[0], SeekOrigin.Begin);

                for (int i = 0; i < hheaTable.Total; i++)
                {
                    glyphWidths[i] = PdfConverter.SwapEndianness(Reader.ReadUInt16()) * 1000 / headTable.Top;
                    Reader.ReadInt16();
                }
            }

            return glyphWidths;
        }

        private void ReadCmapTable()
        {
            long[] tableEntry = (long[])tableDirectory[CmapTag];

            if (tableEntry == null)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 661747933))));

            // Skips the 16-bit version to reach the subtable count. Each following record holds a
            // platform ID, an encoding ID and a 32-bit offset from the start of this table.
            Reader.BaseStream.Seek(tableEntry[0] + 2, SeekOrigin.Begin);

            int subtableCount = PdfConverter.SwapEndianness(Reader.ReadUInt16());
            long macOffset = 0;
            long unicodeOffset = 0;
            long symbolOffset = 0;

            for (int i = 0; i < subtableCount; i++)
            {
                int platformId = PdfConverter.SwapEndianness(Reader.ReadUInt16());
                int encodingId = PdfConverter.SwapEndianness(Reader.ReadUInt16());
                long offset = PdfConverter.SwapEndianness((uint)Reader.ReadInt32());

                // Platform 1 encoding 0 fills macOffset, while platform 3 encodings 0 and 1 fill
                // symbolOffset and unicodeOffset. If a pair repeats, the last record wins, and an
                // offset of 0 counts as absent.
                if (platformId == 1 && encodingId == 0)
                {
                    macOffset = offset;
                }

                if (platformId == 3)
                {
                    if (encodingId == 0)
                    {
                        IsSymbolic = true;
                        symbolOffset = offset;
                    }
                    else if (encodingId == 1)
                    {
                        unicodeOffset = offset;
                    }
                }
            }

            // Maps are read in this order, so a format 4 symbol subtable replaces any map already
            // taken from the macOffset subtable in FallbackCmap. PrimaryCmap comes only from a
            // format 4 unicodeOffset subtable.
            if (macOffset > 0)
            {
                Reader.BaseStream.Seek(tableEntry[0] + macOffset, SeekOrigin.Begin);
                int format = PdfConverter.SwapEndianness(Reader.ReadUInt16());

                // Formats other than 0, 4 and 6 leave FallbackCmap unset by this subtable.
                switch (format)
                {
                    case 0:
                        FallbackCmap = ReadCmapFormat0();
                        break;
                    case 4:
                        FallbackCmap = ReadCmapFormat4();
                        break;
                    case 6:
                        FallbackCmap = ReadCmapFormat6();
                        break;
                }
            }

            if (unicodeOffset > 0)
            {
                Reader.BaseStream.Seek(tableEntry[0] + unicodeOffset, SeekOrigin.Begin);
                int format = PdfConverter.SwapEndianness(Reader.ReadUInt16());

                if (format == 4)
                    PrimaryCmap = ReadCmapFormat4();
            }

            if (symbolOffset > 0)
            {
                Reader.BaseStream.Seek(tableEntry[0] + symbolOffset, SeekOrigin.Begin);
                int format = PdfConverter.SwapEndianness(Reader.ReadUInt16());

                if (format == 4)
                    FallbackCmap = ReadCmapFormat4();
            }
        }

        /// <summary>
        /// Called after the format value has been read. It skips the 16-bit length and language,
        /// then maps each code from 0 to 255 to the glyph given by its byte.
        /// </summary>
        private Hashtable ReadCmapFormat0()
        {
            Hashtable map = new Hashtable();

            Reader.ReadBytes(4);

            for (int code = 0; code < 256; code++)
            {
                int glyph = Reader.ReadByte();
                map[code] = new int[] { glyph, GetGlyphWidth(glyph) };
            }

            return map;
        }

        /// <summary>
        /// Called after the format value has been read. wordCount is the subtable length in 16-bit
        /// words, and segmentCount is half the stored doubled count. After the language and three
        /// search fields are skipped, the four segment arrays follow, with one 16-bit pad between
        /// the end and start codes.
        /// </summary>
        private Hashtable ReadCmapFormat4()
        {
            Hashtable map = new Hashtable();

            int wordCount = PdfConverter.SwapEndianness(Reader.ReadUInt16()) / 2;
            Reader.ReadBytes(2);
            int segmentCount = PdfConverter.SwapEndianness(Reader.ReadUInt16()) / 2;
            Reader.ReadBytes(6);

            int[] endCodes = new int[segmentCount];
            for (int i = 0; i < segmentCount; i++)
                endCodes[i] = PdfConverter.SwapEndianness(Reader.ReadUInt16());

            Reader.ReadBytes(2);

            int[] startCodes = new int[segmentCount];
            for (int i = 0; i < segmentCount; i++)
                startCodes[i] = PdfConverter.SwapEndianness(Reader.ReadUInt16());

            int[] deltas = new int[segmentCount];
            for (int i = 0; i < segmentCount; i++)
                deltas[i] = PdfConverter.SwapEndianness(Reader.ReadUInt16());

            int[] rangeOffsets = new int[segmentCount];
            for (int i = 0; i < segmentCount; i++)
                rangeOffsets[i] = PdfConverter.SwapEndianness(Reader.ReadUInt16());

            // The header, pad and four arrays take 8 + 4 * segmentCount words, and the rest is the
            // glyph ID array. For example, 60 bytes with 4 segments gives 30 - 24 = 6 IDs; a
            // length that is too short yields an empty array rather than a negative size.
            int[] glyphIds = new int[Math.Max(0, wordCount - (8 + 4 * segmentCount))];
            for (int i = 0; i < glyphIds.Length; i++)
                glyphIds[i] = PdfConverter.SwapEndianness(Reader.ReadUInt16());

            for (int segment = 0; segment < segmentCount; segment++)
            {
                for (int code = startCodes[segment]; code <= endCodes[segment]; code++)
                {
                    // Code 65535 ends its segment without being mapped.
                    if (code == 65535)
                        break;

                    int glyph;

                    if (rangeOffsets[segment] == 0)
                    {
                        // The + operator binds tighter than &, so this is (delta + code) & 65535;
                        // for example, delta 65533 with code 65 gives 65598 & 65535 = 62.
                        glyph = deltas[segment] + code & 65535;
                    }
                    else
                    {
                        // The range offset counts bytes from this segment's own rangeOffsets slot,
                        // which lies segmentCount - segment words before glyphIds. The index is
                        // therefore rangeOffset / 2 - (segmentCount - segment) + (code - start);
                        // for example, segment 1 of 4 with offset 10 at its third code gives 1 + 5
                        // - 4 + 2 = 4.
                        int index = segment + rangeOffsets[segment] / 2 - segmentCount + code - startCodes[segment];

                        // Codes whose index falls outside glyphIds are left out of the map rather
                        // than causing an exception.
                        if (index < 0 || index >= glyphIds.Length)
                            continue;

                        glyph = deltas[segment] + glyphIds[index] & 65535;
                    }

                    // For symbolic fonts only the low byte keys the map, so 0xF041 is stored as
                    // 0x41, and a later code with the same low byte overwrites it.
                    map[code & (IsSymbolic ? 255 : 65535)] = new int[] { glyph, GetGlyphWidth(glyph) };
                }
            }

            return map;
        }

        /// <summary>
        /// Called after the format value has been read. It skips the length and language, then maps
        /// entryCount consecutive codes starting at firstCode; firstCode 32 with 3 entries covers
        /// codes 32, 33 and 34.
        /// </summary>
        private Hashtable ReadCmapFormat6()
        {
            Hashtable map = new Hashtable();
            Reader.ReadBytes(4);

            int firstCode = PdfConverter.SwapEndianness(Reader.ReadUInt16());
            int entryCount = PdfConverter.SwapEndianness(Reader.ReadUInt16());

            for (int i = 0; i < entryCount; i++)
            {
                int glyph = PdfConverter.SwapEndianness(Reader.ReadUInt16());
                map[i + firstCode] = new int[] { glyph, GetGlyphWidth(glyph) };
            }

            return map;
        }

        private void ReadPostTable()
        {
            long[] tableEntry = (long[])tableDirectory[PostTag];

            if (tableEntry == null)
            {
                // With no PostTag table, the angle is the arctangent of Mode over Code, converted
                // from radians to degrees and negated. For example, Code 10 and Mode 2 give
                // atan2(2, 10) = 0.197 rad, about -11.3 degrees.
                italicAngle = -Math.Atan2((double)hheaTable.Mode, (double)hheaTable.Code) * 57.29577951308232;
                return;
            }

            // Skips the 32-bit version, then reads the angle as a signed whole part and an
            // unsigned fraction; -12 and 0 give -12.0.
            Reader.BaseStream.Seek(tableEntry[0] + 4, SeekOrigin.Begin);

            short angle = PdfConverter.SwapEndianness(Reader.ReadInt16());
            int fraction = PdfConverter.SwapEndianness(Reader.ReadUInt16());
            italicAngle = angle + fraction / 16384d;

            // The underline values stay in font units, unlike the other int metrics here, which
            // are scaled to 1000.
            underlinePosition = PdfConverter.SwapEndianness(Reader.ReadInt16());
            underlineThickness = PdfConverter.SwapEndianness(Reader.ReadInt16());
            FixedPitch = PdfConverter.SwapEndianness((uint)Reader.ReadInt32()) & 0xFFFFFFFF;
        }

        private int GetGlyphWidth(int glyph)
        {
            // Out-of-range indexes are clamped rather than rejected. Negatives use glyph 0, and
            // glyph 300 with 250 widths uses glyph 249; an empty width array gives 0.
            if (glyphWidths.Length == 0)
                return 0;

            if (glyph < 0)
                glyph = 0;

            if (glyph >= glyphWidths.Length)
                glyph = glyphWidths.Length - 1;

            return glyphWidths[glyph];
        }

        /// <summary>
        /// Returns the width of the glyph that a character code is mapped to.
        /// </summary>
        /// <param name="code">Character code to be mapped.</param>
        /// <returns>Width of the glyph of the char code</returns>
        public int GetCharWidth(int code)
        {
            // When PrimaryCmap is present it is used alone, so a code missing from it is not
            // looked up in FallbackCmap. A missing code, or no map at all, falls back to the width
            // of glyph 0.
            Hashtable cmap = PrimaryCmap != null ? PrimaryCmap : FallbackCmap;

            if (cmap != null)
            {
                int[] cmapEntry = (int[])cmap[code];

                if (cmapEntry != null)
                    return cmapEntry[1];
            }

            return GetGlyphWidth(0);
        }

        public double ItalicAngle
        {
            get { return italicAngle; }
        }

        public string FontName
        {
            get { return PostScriptName; }
        }

        /// <summary>
        /// Reads name of the font.
        /// </summary>
        /// <returns>Name of the font.</returns>
        internal string ReadFontName()
        {
            long[] tableEntry = (long[])tableDirectory[NameTag];

            if (tableEntry == null)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 498418802))));

            // Skips the 16-bit format. Each 12-byte record then gives the platform ID, two skipped
            // 16-bit IDs, the name ID, the length and an offset relative to stringOffset.
            Reader.BaseStream.Seek(tableEntry[0] + 2, SeekOrigin.Begin);

            int recordCount = PdfConverter.SwapEndianness(Reader.ReadUInt16());
            int stringOffset = PdfConverter.SwapEndianness(Reader.ReadUInt16());

            for (int i = 0; i < recordCount; i++)
            {
                int platformId = PdfConverter.SwapEndianness(Reader.ReadUInt16());
                Reader.ReadBytes(4);
                int nameId = PdfConverter.SwapEndianness(Reader.ReadUInt16());
                int length = PdfConverter.SwapEndianness(Reader.ReadUInt16());
                int offset = PdfConverter.SwapEndianness(Reader.ReadUInt16());

                // Only name ID 6 is read. The first such record ends the loop whatever its
                // platform, so the seek below never has to return to the record list.
                if (nameId != 6)
                    continue;

                Reader.BaseStream.Seek(tableEntry[0] + stringOffset + offset, SeekOrigin.Begin);

                // Platforms 0 and 3 are read as length chars through ReadChar, dropping zero
                // chars. A length of 10 holding five ASCII letters in two-byte form yields those
                // five letters.
                if (platformId == 0 || platformId == 3)
                {
                    StringBuilder name = new StringBuilder();

                    for (int j = 0; j < length; j++)
                    {
                        char c = Reader.ReadChar();

                        if (c != 0)
                            name.Append(c);
                    }

                    return name.ToString();
                }

                // Other platforms are read as length raw bytes and turned into a string by
                // PdfConverter.BytesToString.
                byte[] data = new byte[length];
                Reader.Read(data, 0, data.Length);

                return PdfConverter.BytesToString(data);
            }

            string fileName = Path.GetFileName(((FileStream)Reader.BaseStream).Name);
            return fileName.Replace(' ', '-');
        }

        /// <summary>
        /// Both ends are inclusive, so codes 32 to 126 give 95 widths, each looked up as in
        /// GetCharWidth.
        /// </summary>
        public int[] GetCharWidths(int firstCode, int lastCode)
        {
            int[] widths = new int[lastCode - firstCode + 1];

            for (int i = 0; i < widths.Length; i++)
            {
                widths[i] = GetCharWidth(firstCode + i);
            }

            return widths;
        }

        /// <summary>
        /// Scales four signed values from the head read by 1000 / headTable.Top using integer
        /// division, which truncates toward zero; -200 with Top 2048 gives -97.
        /// </summary>
        public int[] GetBoundingBox()
        {
            int[] bBox = new int[4];

            bBox[0] = headTable.Weight * 1000 / headTable.Top;
            bBox[1] = headTable.Style * 1000 / headTable.Top;
            bBox[2] = headTable.Alignment * 1000 / headTable.Top;
            bBox[3] = headTable.Spacing * 1000 / headTable.Top;

            return bBox;
        }

        /// <summary>
        /// Bit 0 of headTable.Count maps to 2 and bit 1 maps to 4; other bits are ignored.
        /// </summary>
        public int StyleFlags
        {
            get
            {
                int flags = 0;

                if ((headTable.Count & 1) == 1)
                    flags |= 2;

                if ((headTable.Count & 2) == 2)
                    flags |= 4;

                return flags;
            }
        }

        /// <summary>
        /// Adds 1 for a nonzero FixedPitch, 4 for symbolic fonts or 32 otherwise, 64 for bit 1 of
        /// headTable.Count and 262144 for bit 0. For example, Count 3, not symbolic, FixedPitch 0
        /// gives 32 | 64 | 262144 = 262240.
        /// </summary>
        public int FontFlags
        {
            get
            {
                int flags = 0;

                if (FixedPitch != 0)
                    flags |= 1;

                flags |= IsSymbolic ? 4 : 32;

                if ((headTable.Count & 2) != 0)
                    flags |= 64;

                if ((headTable.Count & 1) != 0)
                    flags |= 262144;

                return flags;
            }
        }

        /// <summary>
        /// Like the other int metrics, this is computed as value * 1000 / headTable.Top with
        /// truncation.
        /// </summary>
        public int BoundingMinX
        {
            get { return os2Table.Depth * 1000 / headTable.Top; }
        }

        public int BoundingMinY
        {
            get { return os2Table.Columns * 1000 / headTable.Top; }
        }

        public int CapHeight
        {
            get
            {
                return os2Table.Level * 1000 / headTable.Top;
            }
        }

        /// <summary>
        /// Unlike the int metrics this is a ratio, not scaled to 1000; 1854 + 434 over Top 2048
        /// gives 1.1171875.
        /// </summary>
        public double LineSpacing
        {
            get
            {
                return ((double)(os2Table.Length + os2Table.Checksum)) /
                    ((double)headTable.Top);
            }
        }

        public int Ascender
        {
            get { return os2Table.Version * 1000 / headTable.Top; }
        }

        public short UnderlinePosition
        {
            get { return underlinePosition; }
        }

        public short UnderlineThickness
        {
            get { return underlineThickness; }
        }

        public int MaxAdvanceWidth
        {
            get
            {
                return hheaTable.Sequence * 1000 / headTable.Top;
            }
        }

        /// <summary>
        /// Returns PDF stream object for embedding the font file into PDF.
        /// </summary>
        /// <param name="embedType">Font embed type.</param>
        /// <param name="glyphs">Glyphs of the font that the embedded font has to hold.</param>
        /// <returns>PDF stream object contains embedded font.</returns>
        internal PDFStream CreateFontStream(PDFFontEmbedType embedType,
            Hashtable glyphs)
        {
            // The glyphs table is passed to TrueTypeSubsetter unchanged, its keys taken as glyph
            // indexes, with true as the last argument. Only the Subset embed type turns subsetting
            // on.
            if (os2Table.Offset == 2)
                return null;

            return TrueTypeSubsetter.CreateSubset(FontData,
                glyphs,
                tableDirectory, locaOffsets,
                shortLocaFormat, (embedType == PDFFontEmbedType.Subset), true);
        }

        /// <summary>
        /// Returns PDF stream object for embedding the font file into PDF.
        /// </summary>
        /// <param name="embedType">Font embed type.</param>
        /// <param name="glyphs">Array indexed by character code; codes with a nonzero entry are embedded.</param>
        /// <param name="startCode">The start code of the glyphs required to embed as a subset.</param>
        /// <param name="endCode">The end code of the glyphs required to embed as a subset.</param>
        /// <returns>PDF stream object contains embedded font.</returns>
        internal PDFStream CreateFontStream(PDFFontEmbedType embedType,
            int[] glyphs, int startCode, int endCode)
        {
            // Builds the glyph set from character codes first and passes false as the last
            // argument, where the Hashtable overload passes true. The same os2Table.Offset check
            // runs first.
            if (os2Table.Offset == 2)
                return null;

            return TrueTypeSubsetter.CreateSubset(FontData, BuildSubsetGlyphs(glyphs, startCode, endCode),
                tableDirectory, locaOffsets, shortLocaFormat, (embedType == PDFFontEmbedType.Subset), false);
        }

        /// <summary>
        /// Creates a Hashtable of the glyphs needed to make a subset.
        /// </summary>
        /// <param name="glyphs">Glyph array.</param>
        /// <param name="startCode">Start code for the subset.</param>
        /// <param name="endCode">End code for the subset.</param>
        /// <returns>Hashtable keyed by the glyph indexes.</returns>
        private Hashtable BuildSubsetGlyphs(int[] glyphs, int startCode, int endCode)
        {
            // glyphs must be indexable up to endCode. Each code in the inclusive range with a
            // nonzero entry is mapped through GetCmapEntry, and its glyph index becomes a key with
            // a null value. The table thus acts as a set, so codes sharing a glyph add it once,
            // and codes without a cmap entry are skipped.
            Hashtable subset = new Hashtable();

            for (int code = startCode; code <= endCode; code++)
            {
                if (glyphs[code] == 0)
                    continue;

                int[] cmapEntry = GetCmapEntry(code);

                if (cmapEntry != null)
                    subset[cmapEntry[0]] = null;
            }

            return subset;
        }

        /// <summary>
        /// Finds the glyph entry for a code.
        /// </summary>
        /// <param name="code">Character code.</param>
        /// <returns>Glyph index and width for the code.</returns>
        public int[] GetCmapEntry(int code)
        {
            // Follows the same choice as GetCharWidth: when PrimaryCmap is set it is used alone,
            // so codes it lacks return null even if FallbackCmap has them.
            if (PrimaryCmap != null)
                return (int[])PrimaryCmap[code];

            if (FallbackCmap != null)
                return (int[])FallbackCmap[code];

            return null;
        }

        /// <summary>
        /// Checks whether the glyph represented by a code is a composite glyph.
        /// </summary>
        /// <param name="code">Character code.</param>
        /// <returns>True if the glyph is a composite glyph, otherwise False.</returns>
        public bool HasGlyph(int code)
        {
            // Returns true only for a composite glyph, meaning the code's glyph has a nonempty
            // span in locaOffsets and a negative contour count at the start of its data. This
            // moves Reader's position, which the other readers do not depend on because each seeks
            // before reading.
            if (locaOffsets == null)
                return false;

            Hashtable cmap = PrimaryCmap != null ? PrimaryCmap : FallbackCmap;

            if (cmap == null)
                return false;

            int[] cmapEntry = (int[])cmap[code];

            if (cmapEntry == null)
                return false;

            int glyph = cmapEntry[0];

            // glyph + 1 must also be a valid index, because the glyph's end offset is the next
            // entry.
            if (glyph < 0 || glyph + 1 >= locaOffsets.Length)
                return false;

            int glyphOffset = locaOffsets[glyph];

            // Equal offsets mean the glyph has no data; with locaOffsets [0, 0, 120], glyph 0 is
            // empty.
            if (glyphOffset == locaOffsets[glyph + 1])
                return false;

            long[] glyfEntry = (long[])tableDirectory[GlyfTag];

            if (glyfEntry == null)
                return false;

            Reader.BaseStream.Seek(glyfEntry[0] + glyphOffset, SeekOrigin.Begin);
            // The first signed 16-bit value of a glyph's data is its contour count, and a negative
            // count marks a composite glyph.
            int contourCount = PdfConverter.SwapEndianness(Reader.ReadInt16());

            return contourCount < 0;
        }

        #region IDisposable Members

        public void Dispose()
        {
            if (FontData != null)
            {
                FontData.Close();
            }

            if (Reader != null)
            {
                Reader.Close();
            }
        }

        #endregion

        /// <summary>
        /// Each tag is decoded once at type initialization and interned. Because tableDirectory
        /// keys are strings built from the file's tag bytes, lookups rely on string equality, not
        /// reference identity.
        /// </summary>
        internal static string CmapTag = string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1625300198));
        internal static string HeadTag = string.Intern(StringDecoder.StringDecryptor.Decrypt("", 245555393));
        internal static string LocaTag = string.Intern(StringDecoder.StringDecryptor.Decrypt("", 145618038));
        internal static string GlyfTag = string.Intern(StringDecoder.StringDecryptor.Decrypt("", 422244793));
        private static string HheaTag = string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2072647406));
        private static string HmtxTag = string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1196421479));
        private static string MaxpTag = string.Intern(StringDecoder.StringDecryptor.Decrypt("", 974464675));
        private static string NameTag = string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1305337432));
        private static string PostTag = string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1047853849));
        private static string Os2Tag = string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2073699436));

        /// <summary>
        /// Static initializers run in textual order, so this ten-entry array must stay below the
        /// tag fields it reuses; otherwise those seven slots would hold null.
        /// </summary>
        internal static string[] AllTableTags = new string[]
        {
            CmapTag,
            string.Intern(StringDecoder.StringDecryptor.Decrypt("", 613097262)),
            string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1641940640)),
            GlyfTag,
            HeadTag,
            HheaTag,
            HmtxTag,
            LocaTag,
            MaxpTag,
            string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1862110150))
        };

        /// <summary>
        /// These nine tags share six of the fields above, and the same ordering rule applies.
        /// </summary>
        internal static string[] CoreTableTags = new string[]
        {
            string.Intern(StringDecoder.StringDecryptor.Decrypt("", 27123933)),
            string.Intern(StringDecoder.StringDecryptor.Decrypt("", 762256565)),
            GlyfTag,
            HeadTag,
            HheaTag,
            HmtxTag,
            LocaTag,
            MaxpTag,
            string.Intern(StringDecoder.StringDecryptor.Decrypt("", 380505378))
        };
    }
}
