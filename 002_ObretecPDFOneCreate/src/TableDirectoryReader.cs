/*
 * Locates one font inside a font collection. Open copies the whole stream and reads the font count
 * and one offset per font from the header. FindTable then reads each font's table directory at
 * those offsets with a TrueTypeFontReader and compares its name. It records the chosen font as a
 * one-based index that LastTableOffset reads.
 */
using System;
using System.Text;
using System.IO;

namespace Obretec.PDFOneCreate
{
    /// <summary>
    /// Reads the offsets of the fonts held in a font collection
    /// </summary>
    internal sealed class TableDirectoryReader: IDisposable
    {
        #region Private Members
        private MemoryStream fontData;
        private BinaryReader reader;
        private int currentIndex;
        private long[] tableOffsets;

        /// <summary>
        /// currentIndex is one-based and stays 0 until FindTable runs, so reading this earlier
        /// indexes -1 and throws.
        /// </summary>
        public long LastTableOffset
        {
            get
            {
                return tableOffsets[currentIndex - 1];
            }
        }
        #endregion

        #region Internal Methods
        private TableDirectoryReader()
        {
        }

        /// <summary>
        /// Parses the integer that starts four characters after "CC "; for "CC  42" the match is at
        /// 0 and "42" is parsed with the invariant culture. Null or empty input throws a
        /// PDFException.
        /// </summary>
        private static int ParseValue(String line)
        {
            if (line == null || line.Length == 0)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern("ERRMETFILPRSGVLVALUE")));

            int position = line.IndexOf(string.Intern("CC "));
            String value = line.Substring(position + 4);
            return Int32.Parse(value, PdfConstants.InvariantCulture);
        }

        public static TableDirectoryReader Open(Stream stream)
        {
            TableDirectoryReader result = new TableDirectoryReader();
            Byte[] buffer = new Byte[stream.Length];
            stream.Position = 0;
            stream.Read(buffer, 0, buffer.Length);
            result.fontData = new MemoryStream(buffer);
            result.reader = new BinaryReader(result.fontData);
            result.ReadHeader();
            return result;
        }

        private void ReadHeader()
        {
            // After the first 8 bytes come the font count and one 32-bit offset per font, each
            // byte-swapped before use.
            reader.ReadBytes(8);
            Int32 fontCount = PdfConverter.SwapEndianness(reader.ReadInt32());
            tableOffsets = new Int64[fontCount];
            if (currentIndex > fontCount)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern("ERRWAFILFRM")));

            for (int index = 0; index < fontCount; index++)
                tableOffsets[index] = PdfConverter.SwapEndianness(reader.ReadInt32()) & ((Int64)0xFFFFFFFFL);
        }

        /// <summary>
        /// Matching is exact and case-sensitive: with names A, B, C and fontName "B", it returns
        /// the second offset and sets currentIndex to 2.
        /// </summary>
        internal Int64 FindTable(String fontName)
        {
            TrueTypeFontReader fontReader = new TrueTypeFontReader();
            Byte[] buffer = new Byte[fontData.Length];

            fontData.Position = 0;
            fontData.Read(buffer, 0, buffer.Length);
            fontReader.FontData = new MemoryStream(buffer);
            fontReader.Reader = new BinaryReader(fontReader.FontData);

            for (Int32 index = 0; index < tableOffsets.Length; index++)
            {
                fontReader.ReadTableDirectory(tableOffsets[index]);
                if (fontReader.ReadFontName().Equals(fontName))
                {
                    currentIndex = index + 1;
                    return tableOffsets[index];
                }
            }

            currentIndex = 1;
            return tableOffsets[0];
        }

        #endregion

        #region IDisposable Members

        public void Dispose()
        {
            if (fontData != null)
                fontData.Close();
            if (reader != null)
                reader.Close();
        }

        #endregion
    }
}
