/*
 * Builds the font program bytes for an embedded TrueType font. It either copies a chosen set of
 * tables unchanged or writes a subset in which only the requested glyphs and their composite
 * components keep outline data. CreateSubset makes one instance per call and runs Build, which
 * picks the tag list. For a subset, Build then reads the loca length, follows composite glyphs,
 * packs the kept outlines into a new glyf buffer with matching loca offsets, and writes a fresh
 * sfnt header, table directory and table data to outputStream. The finished bytes become a
 * PDFStream whose Length1 is their count.
 */
namespace Obretec.PDFOneCreate {
    using System.Collections;
    using System.IO;
    using System;
    internal sealed class TrueTypeSubsetter {
        /// <summary>
        /// Glyph ids requested by the caller, used as keys; it is only queried with ContainsKey, so
        /// components found later are never added to it.
        /// </summary>
        private Hashtable usedGlyphs;
        /// <summary>
        /// Working list of glyph ids to keep, starting as the keys of usedGlyphs and growing as
        /// components are found; entries stay unique because ReadGlyphComponents adds only ids
        /// absent from both collections.
        /// </summary>
        private ArrayList glyphIds;
        /// <summary>
        /// Start of the glyf table in the source stream, set by CollectCompositeGlyphs; loca
        /// offsets are added to it to reach a glyph.
        /// </summary>
        private long glyfOffset;
        /// <summary>
        /// Source loca offsets in bytes, one per glyph plus a final end entry, so glyph g spans
        /// locaTable[g] to locaTable[g + 1]; an equal pair means an empty glyph.
        /// </summary>
        private int[] locaTable;
        private int[] newLocaTable;
        private MemoryStream newLocaStream;
        /// <summary>
        /// Kept outlines packed back to back, sized up to a multiple of 4; newGlyfLength holds the
        /// unpadded sum written as the glyf length.
        /// </summary>
        private byte[] newGlyfTable;
        private int newGlyfLength = default(int);
        /// <summary>
        /// Source loca length, reused for the new loca because the entry count and format do not
        /// change.
        /// </summary>
        private int locaTableLength = default(int);
        private MemoryStream sourceStream;
        private BinaryReader reader;
        private MemoryStream outputStream;
        /// <summary>
        /// Maps a table tag to a long[] whose [0] is the source offset, [1] the length and [2] the
        /// checksum, as the methods below read it.
        /// </summary>
        private Hashtable tableDirectory;
        /// <summary>
        /// Bits of a composite glyph component's flags word; ReadGlyphComponents uses them to find
        /// how many bytes follow the component's glyph index.
        /// </summary>
        private static int ArgsAreWords = 0x1;
        private static int WeHaveAScale = 0x8;
        private static int MoreComponents = 0x20;
        private static int WeHaveAnXAndYScale = 0x40;
        private static int WeHaveATwoByTwo = 0x80;
        private bool locaShortFormat = default(bool);
        /// <summary>
        /// Indexed by table count to give the entrySelector written in the sfnt header; the value
        /// rises by one at each power of two (2 gives 1, 4 gives 2, 8 gives 3, 16 gives 4), and a
        /// count above 20 falls outside the array.
        /// </summary>
        internal static int[] GlyphComponentLog2 = {
                        0x0,
                        0x0,
                        0x1,
                        0x1,
                        0x2,
                        0x2,
                        0x2,
                        0x2,
                        0x3,
                        0x3,
                        0x3,
                        0x3,
                        0x3,
                        0x3,
                        0x3,
                        0x3,
                        0x4,
                        0x4,
                        0x4,
                        0x4,
                        0x4};
        private bool isType0 = default(bool);
        private string[] tableTags;
        /// <summary>
        /// The cast throws if the stream is not a MemoryStream, and because this runs before
        /// Build's try block it is not turned into a PDFException; the glyphIds entries are later
        /// cast to int, so the keys must be boxed ints.
        /// </summary>
        private TrueTypeSubsetter(Stream fontStream, Hashtable glyphsUsed, Hashtable tableInfo, int[] locatable, bool isLocaFormatShort, bool isType0) {
            usedGlyphs = glyphsUsed;
            tableDirectory = tableInfo;
            locaTable = locatable;
            locaShortFormat = isLocaFormatShort;
            this.isType0 = isType0;
            glyphIds = new ArrayList(glyphsUsed.Keys);
            sourceStream = (MemoryStream) fontStream;
            reader = new BinaryReader(sourceStream);
            outputStream = new MemoryStream();
        }
        /// <summary>
        /// The chosen list sets both which tables are written and their order in the directory and
        /// in the data.
        /// </summary>
        private void SelectTableTags() {
            tableTags =
                isType0
                ? TrueTypeFontReader.CoreTableTags
                : TrueTypeFontReader.AllTableTags;
        }
        /// <summary>
        /// The steps must run in this order: the first two set locaTableLength and glyfOffset and
        /// complete glyphIds, BuildGlyfTable needs those, WriteLocaTable needs newLocaTable, and
        /// WriteSubsetFont reads both new tables; any exception becomes a PDFException carrying
        /// only the message.
        /// </summary>
        private PDFStream Build(bool subset) {
            PDFStream result = default(PDFStream);
            SelectTableTags();
            try {
                if (subset) {
                    newLocaStream = new MemoryStream();
                    ReadLocaTableLength();
                    CollectCompositeGlyphs();
                    BuildGlyfTable();
                    WriteLocaTable();
                    WriteSubsetFont();
                }
                else {
                    CopyTables();
                }
                Hashtable dictionary = new Hashtable();
                // Length1 is the full byte count of the font program, table padding included.
                dictionary[new PDFName(string.Intern("Length1"))]
                    = (object) new PDFNumber(outputStream.Length);
                byte[] data = new byte[outputStream.Length];
                // The writers left the position at the end, so the stream is rewound before
                // copying it out.
                outputStream.Position = 0;
                outputStream.Read(data, 0, data.Length);
                result = new PDFStream(new PDFDictionary(dictionary), data);
            }
            catch (Exception exception) {
                throw new PDFException(exception.Message);
            }
            return result;
        }
        /// <summary>
        /// Writes newLocaTable in the source format; short format stores each offset halved in 16
        /// bits, so 30 becomes 15, which loses nothing because short source offsets are all even
        /// and so every sum of their differences is too.
        /// </summary>
        private void WriteLocaTable() {
            BinaryWriter writer = new BinaryWriter(newLocaStream);
            if (locaShortFormat) {
                for (int index = 0; index < newLocaTable.Length; index++) {
                    writer.Write(PdfConverter.Int16ToBytes((short)(newLocaTable[index] / 0x2)));
                }
            }
            else {
                for (int index = 0; index < newLocaTable.Length; index++) {
                    writer.Write(PdfConverter.Int32ToBytes(newLocaTable[index]));
                }
            }
            // Addition binds tighter than &, so this rounds up to a multiple of 4; for example, 5
            // short entries give 10 bytes and 2 bytes of padding.
            int padding = (locaTableLength + 3 & -4) - locaTableLength;
            for (int index = 0; index < padding; index++) {
                writer.Write((byte)0x0);
            }
        }
        private void BuildGlyfTable() {
            int[] glyphs = new int[glyphIds.Count];
            newLocaTable = new int[locaTable.Length];
            for (int index = 0; index < glyphs.Length; index++) {
                glyphs[index] = (int) glyphIds[index];
            }
            // Sorting lets the loop below walk every glyph id once while advancing a single
            // pointer into the kept ids.
            System.Array.Sort(glyphs);
            int totalLength = 0;
            for (int index = 0; index < glyphs.Length; index++) {
                int glyph = glyphs[index];
                // The sum counts each kept glyph once because glyphIds holds no duplicates.
                totalLength += locaTable[glyph + 1] - locaTable[glyph];
            }
            newGlyfLength = totalLength;
            totalLength = totalLength + 3 & -4;
            newGlyfTable = new byte[totalLength];
            int position = 0;
            int next = 0;
            // The loop also covers the final end entry, which receives the total; for kept glyphs
            // 3 and 5 of lengths 10 and 20, entries 0 to 3 are 0, entries 4 and 5 are 10, and
            // entries from 6 onward are 30.
            for (int glyph = 0; glyph < newLocaTable.Length; glyph++) {
                newLocaTable[glyph] = position;
                if (next < glyphs.Length && glyphs[next] == glyph) {
                    next++;
                    int start = locaTable[glyph];
                    int length = locaTable[glyph + 1] - start;
                    if (length > 0) {
                        // Reads go straight through sourceStream, the stream reader wraps, so the
                        // explicit seek sets the position each time.
                        sourceStream.Seek(glyfOffset + start, System.IO.SeekOrigin.Begin);
                        sourceStream.Read(newGlyfTable, position, length);
                        position += length;
                    }
                }
            }
        }
        /// <summary>
        /// Sums each byte lane separately and shifts the sums into place, which equals summing
        /// big-endian 32-bit words because int addition wraps and lane overflow carries into higher
        /// bits; bytes after the last whole word are ignored, so callers pass padded buffers.
        /// </summary>
        private static int CalculateChecksum(byte[] data) {
            int byte0 = 0;
            int byte1 = 0;
            int byte2 = 0;
            int byte3 = 0;
            int offset = 0;
            int count = data.Length / 4;
            for (int index = 0; index < count; index++) {
                byte3 += data[offset++] & 0xff;
                byte2 += data[offset++] & 0xff;
                byte1 += data[offset++] & 0xff;
                byte0 += data[offset++] & 0xff;
            }
            return byte0
                    + (byte1 << 0x8)
                    + (byte2 << 0x10)
                    + (byte3 << 0x18);
        }
        /// <summary>
        /// Resolves composite glyphs into the ids they reference, so their components also keep
        /// outlines.
        /// </summary>
        private void CollectCompositeGlyphs() {
            long[] glyfEntry = (long[]) tableDirectory[TrueTypeFontReader.GlyfTag];
            if (glyfEntry == null) {
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1727413076))));
            }
            glyfOffset = glyfEntry[0x0];
            // glyphIds.Count is re-read on each pass, so components appended during the loop are
            // visited too, which reaches nested composites; the duplicate check in
            // ReadGlyphComponents makes the loop end.
            for (int index = 0; index < glyphIds.Count; index++) {
                ReadGlyphComponents((int) glyphIds[index]);
            }
        }
        internal void ReadGlyphComponents(int glyph) {
            int start = locaTable[glyph];
            if (start == locaTable[glyph + 1]) {
                return;
            }
            // Empty glyphs return above; a non-negative contour count below marks a simple glyph
            // with no components.
            reader.BaseStream.Seek(glyfOffset + start, SeekOrigin.Begin);
            int contourCount = PdfConverter.SwapEndianness(reader.ReadInt16());
            if (contourCount >= 0) {
                return;
            }
            // Skips the bounding box, four 16-bit values, to reach the first component record.
            reader.ReadBytes(0x8);
            while (true) {
                int flags = PdfConverter.SwapEndianness(reader.ReadUInt16());
                int component = PdfConverter.SwapEndianness(reader.ReadUInt16());
                if (!usedGlyphs.ContainsKey(component) && !glyphIds.Contains(component)) {
                    glyphIds.Add(component);
                }
                // The last component returns before its arguments are skipped, since nothing after
                // it is read.
                if ((flags & MoreComponents) == 0) {
                    return;
                }
                // Arguments take 4 bytes as words or 2 as bytes, then a scale adds 2, an x/y scale
                // 4 and a 2x2 matrix 8; for example, ArgsAreWords with WeHaveAScale skips 6.
                int skip = (flags & ArgsAreWords) != 0 ? 4 : 2;
                if ((flags & WeHaveAScale) != 0) {
                    skip += 0x2;
                }
                else if ((flags & WeHaveAnXAndYScale) != 0) {
                    skip += 0x4;
                }
                if ((flags & WeHaveATwoByTwo) != 0) {
                    skip += 0x8;
                }
                reader.ReadBytes(skip);
            }
        }
        private void ReadLocaTableLength() {
            long[] locaEntry = (long[]) tableDirectory[TrueTypeFontReader.LocaTag];
            if (locaEntry != null) {
                locaTableLength = (int)(locaEntry[0x1]);
            }
            else {
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern("@d574bb1a8f3e9cbc\"@\"\"@)")));
            }
        }
        /// <summary>
        /// Rewrites the font with every present table from tableTags copied unchanged and given new
        /// offsets in an sfnt wrapper.
        /// </summary>
        private void CopyTables() {
            int tableCount = 0;
            for (int index = 0; index < tableTags.Length; index++) {
                if (tableDirectory[tableTags[index]] != null) {
                    tableCount++;
                }
            }
            // The 12-byte header plus 16 bytes per directory entry gives the first table's offset;
            // 9 tables give 156.
            int offset = 16 * tableCount + 12;
            BinaryWriter writer = new BinaryWriter(outputStream);
            writer.Write(PdfConverter.UInt32ToBytes(0x00010000));
            writer.Write(PdfConverter.Int16ToBytes((short)tableCount));
            // For 9 tables, entrySelector is 3, searchRange 128 and rangeShift 16.
            int entrySelector = GlyphComponentLog2[tableCount];
            writer.Write(PdfConverter.Int16ToBytes((short)((1 << entrySelector) * 0x10)));
            writer.Write(PdfConverter.Int16ToBytes((short)entrySelector));
            writer.Write(PdfConverter.Int16ToBytes((short)((tableCount - (1 << entrySelector)) * 0x10)));
            for (int index = 0; index < tableTags.Length; index++) {
                string tag = tableTags[index];
                long[] entry = (long[]) tableDirectory[tag];
                if (entry == null) {
                    continue;
                }
                writer.Write(PdfConverter.StringToBytes(tag));
                writer.Write(PdfConverter.Int32ToBytes((int)entry[0x2]));
                int length = (int)entry[0x1];
                writer.Write(PdfConverter.Int32ToBytes(offset));
                writer.Write(PdfConverter.Int32ToBytes(length));
                // Offsets advance by the padded length to match the zero padding written after
                // each table below.
                offset += length + 3 & -4;
            }
            // Data goes out in the same tag order as the directory, so each table lands at the
            // offset recorded for it.
            for (int index = 0; index < tableTags.Length; index++) {
                long[] entry = (long[]) tableDirectory[tableTags[index]];
                if (entry == null) {
                    continue;
                }
                int length = (int)entry[0x1];
                reader.BaseStream.Seek(entry[0x0], SeekOrigin.Begin);
                byte[] data = new byte[length];
                reader.BaseStream.Read(data, 0x0, data.Length);
                writer.Write(data, 0x0, data.Length);
                int padding = (length + 3 & -4) - length;
                for (int count = 0; count < padding; count++) {
                    writer.Write((byte)0x0);
                }
            }
        }
        /// <summary>
        /// Writes the subset font: glyf and loca come from the new buffers, with their own
        /// checksums, and every other present table is copied from the source.
        /// </summary>
        private void WriteSubsetFont() {
            // Starts at 2 to count glyf and loca, which the loop skips, then adds the other tables
            // present.
            int tableCount = 0x2;
            for (int index = 0; index < tableTags.Length; index++) {
                string tag = tableTags[index];
                if (tag.Equals(TrueTypeFontReader.GlyfTag) || tag.Equals(TrueTypeFontReader.LocaTag)) {
                    continue;
                }
                if (tableDirectory[tag] != null) {
                    tableCount++;
                }
            }
            int offset = 16 * tableCount + 12;
            BinaryWriter writer = new BinaryWriter(outputStream);
            writer.Write(PdfConverter.UInt32ToBytes(0x00010000));
            writer.Write(PdfConverter.Int16ToBytes((short)tableCount));
            int entrySelector = GlyphComponentLog2[tableCount];
            writer.Write(PdfConverter.Int16ToBytes((short)((1 << entrySelector) * 0x10)));
            writer.Write(PdfConverter.Int16ToBytes((short)entrySelector));
            writer.Write(PdfConverter.Int16ToBytes((short)((tableCount - (1 << entrySelector)) * 0x10)));
            for (int index = 0; index < tableTags.Length; index++) {
                string tag = tableTags[index];
                long[] entry = (long[]) tableDirectory[tag];
                if (entry == null) {
                    continue;
                }
                writer.Write(PdfConverter.StringToBytes(tag));
                int length;
                if (tag.Equals(TrueTypeFontReader.GlyfTag)) {
                    // The checksum covers the padded buffer while the recorded length is unpadded,
                    // and the offset then advances by the padded size, which equals
                    // newGlyfTable.Length.
                    writer.Write(PdfConverter.Int32ToBytes(CalculateChecksum(newGlyfTable)));
                    length = newGlyfLength;
                }
                else if (tag.Equals(TrueTypeFontReader.LocaTag)) {
                    byte[] locaData = new byte[newLocaStream.Length];
                    newLocaStream.Position = 0;
                    newLocaStream.Read(locaData, 0, locaData.Length);
                    writer.Write(PdfConverter.Int32ToBytes(CalculateChecksum(locaData)));
                    length = locaTableLength;
                }
                else {
                    writer.Write(PdfConverter.Int32ToBytes((int)entry[0x2]));
                    length = (int)entry[0x1];
                }
                writer.Write(PdfConverter.Int32ToBytes(offset));
                writer.Write(PdfConverter.Int32ToBytes(length));
                offset += length + 3 & -4;
            }
            for (int index = 0; index < tableTags.Length; index++) {
                string tag = tableTags[index];
                long[] entry = (long[]) tableDirectory[tag];
                if (entry == null) {
                    continue;
                }
                if (tag.Equals(TrueTypeFontReader.GlyfTag)) {
                    // Both new buffers already include their padding, so none is added here.
                    writer.Write(newGlyfTable, 0, newGlyfTable.Length);
                }
                else if (tag.Equals(TrueTypeFontReader.LocaTag)) {
                    byte[] locaData = new byte[newLocaStream.Length];
                    newLocaStream.Position = 0;
                    newLocaStream.Read(locaData, 0, locaData.Length);
                    writer.Write(locaData);
                }
                else {
                    int length = (int)entry[1];
                    reader.BaseStream.Seek(entry[0], SeekOrigin.Begin);
                    byte[] data = new byte[length];
                    reader.Read(data, 0, data.Length);
                    writer.Write(data, 0, data.Length);
                    int padding = (length + 3 & -4) - length;
                    for (int count = 0; count < padding; count++) {
                        writer.Write((byte)0);
                    }
                }
            }
        }
        internal static PDFStream CreateSubset(Stream fontStream, Hashtable glyphsUsed, Hashtable tableInfo, int[] locatable, bool isLocaFormatShort, bool subset, bool isType0) {
            return
                new TrueTypeSubsetter(fontStream,
                                      glyphsUsed,
                                      tableInfo,
                                      locatable,
                                      isLocaFormatShort,
                                      isType0).Build(subset);
        }
    }
}
