/*
 * Serializes PDF string values. Text or raw bytes are turned into big-endian UTF-16 with a
 * byte-order mark, encrypted through the writer's EncryptionState when the writer is encrypted,
 * escaped byte by byte, and written between parentheses or angle brackets. Write is the single
 * output path and calls EncodeUtf16, EncryptObject and EscapeBytes in that order, so encryption
 * always comes before escaping. UnescapeBytes and DecodeUtf16 work in the reverse direction on
 * bytes read from a PDF source. In literal mode Write stores the encrypted and escaped bytes back
 * into the inherited Bytes property, which the byte-array constructor also sets.
 */
using System;
using System.IO;
using System.Globalization;
using System.Text;
using StringDecoder;

namespace Obretec.PDFOneCreate
{
    /// <summary>
    /// String object.
    /// </summary>
    internal class PdfString : PdfString2
    {
        /// <summary>
        /// Initializes a new instance of the PdfString class.
        /// </summary>
        /// <param name="s">String to initialze with.
        /// The String is enclosed in parentheses when written.</param>
        public PdfString(string s)
            : base(s)
        {
        }

        /// <summary>
        /// Initializes a new instance of the PdfString class.
        /// </summary>
        /// <param name="s">String to initialze with.
        /// The String is enclosed in angle brackets when written and isHex is true.</param>
        /// <param name="isHex">True to render the string in angle brackets,
        /// False to render the string in parentheses.</param>
        public PdfString(string s, bool isHex)
            : base(s, isHex)
        {
        }

        /// <summary>
        /// Initializes a new instance of the PdfString class.
        /// </summary>
        /// <param name="ba">Byte array.</param>
        public PdfString(byte[] ba)
        {
            // Raw bytes skip text conversion: Write uses Bytes as they are when non-null, so no
            // UTF-16 encoding or byte-order mark is added.
            Bytes = ba;
        }

        /// <summary>
        /// Computes a hash code for the object. 
        /// </summary>
        /// <returns>A hash code for the current object.</returns>
        public override int GetHashCode()
        {
            // Hashes the text returned by StripMarkers, so two instances whose stripped text
            // matches get the same hash whatever their IsHex setting.
            return StripMarkers().GetHashCode();
        }

        /// <summary>
        /// Creates a copy of this object.
        /// </summary>
        /// <returns>A copy of current object.</returns>
        public override PDFObject Clone()
        {
            // The copy is rebuilt from the stripped text and then given the same IsHex, so it is
            // written with the same delimiters.
            PdfString o = new PdfString(StripMarkers());
            o.IsHex = IsHex;
            return o;
        }

        /// <summary>
        /// Escape the charecters in the passed in byte array.
        /// Escaping is done by treating the passed in byte array
        /// as a string of 8 bit charecters.
        /// </summary>
        /// <param name="data">Byte array of data.</param>
        /// <returns>An escaped string in binary encoded form as byte array.</returns>
        public static byte[] EscapeBytes(byte[] data)
        {
            // Null passes through as null, and an empty array is returned as the same instance
            // rather than a copy.
            if (data == null)
                return null;

            if (data.Length == 0)
                return data;

            MemoryStream write = new MemoryStream();
            int i = -1;
            for (int len = data.Length; ++i < len; )
            {
                // Each byte maps to a char in the range 0 to 255, so UTF-16 data is escaped one
                // byte at a time, and a high byte of zero is copied like any other plain byte.
                char c = (char)((int)data[i]);
                string s;
                switch (c)
                {
                    case '\b': //0x08 = 8
                        s = g_csBackspaceEsc;
                        break;
                    case '\t': //0x09 = 9
                        s = g_csTabEsc;
                        break;
                    case '\n': //0x0a = 10
                        s = g_csNLEsc;
                        break;
                    case '\f': //0x0c = 12
                        s = g_csFormFeedEsc;
                        break;
                    case '\r': //0x0d = 13
                        s = g_csESCReturn;
                        break;
                    // Parentheses and the backslash keep the original character, placed after the
                    // g_csLParenEsc, g_csRParenEsc or g_csBackslashEsc prefix.
                    case '(':
                        s = g_csLParenEsc + c;
                        break;
                    case ')':
                        s = g_csRParenEsc + c;
                        break;
                    case '\\':
                        s = g_csBackslashEsc + c;
                        break;
                    default:
                        s = c.ToString();
                        break;
                }
                // Only the first s.Length bytes of the converted string are written, one byte per
                // character of s. Example: input bytes 0x41 0x29 produce 'A', then g_csRParenEsc
                // followed by ')'.
                write.Write(PdfConverter.StringToBytes(s), 0, s.Length);
            }

            return write.ToArray();
        }

        /// <summary>
        /// Un-escape the charecters in the passed in
        /// serialized byte array.
        /// </summary>
        /// <param name="data">A byte array of binary encoded data.
        /// This data is typically extracted from a PDF source.</param>
        /// <returns>An un-escaped string in binary encoded form as byte array.</returns>
        public static byte[] UnescapeBytes(byte[] data)
        {
            if (data == null)
                return null;

            if (data.Length == 0)
                return data;

            MemoryStream write = new MemoryStream();
            int i = -1;
            for (int len = data.Length; ++i < len; )
            {
                char c = (char)((int)data[i]);
                // A backslash in the last position fails this check and is copied as a plain byte.
                if (c == '\\' && (i + 1) < len)
                {
                    char c1 = (char)((int)data[i + 1]);
                    switch (c1)
                    {
                        case 'r': write.WriteByte((byte)'\r'); ++i; break;
                        case 'n': write.WriteByte((byte)'\n'); ++i; break;
                        case 't': write.WriteByte((byte)'\t'); ++i; break;
                        case 'b': write.WriteByte((byte)'\b'); ++i; break;
                        case 'f': write.WriteByte((byte)'\f'); ++i; break;
                        // A backslash followed by a carriage return is dropped together with that
                        // return, so neither byte reaches the output.
                        case '\r': ++i; break;
                        case '(': write.WriteByte((byte)40); ++i; break;
                        case ')': write.WriteByte((byte)41); ++i; break;
                        case '\\': write.WriteByte((byte)92); ++i; break;
                        case '0':
                        case '1':
                        case '2':
                        case '3':
                        case '4':
                        case '5':
                        case '6':
                        case '7':
                            string octal = "";
                            // The scan starts at the first digit after the backslash and takes at
                            // most three digits. Example: bytes \101B collect "101", which parses
                            // in base 8 to 65, so 'A' is written and 'B' is handled on the next
                            // pass.
                            while (octal.Length < 3 && (i + 1) < len && Char.IsDigit((char)data[i + 1]))
                            {
                                ++i;
                                octal += (char)data[i];
                            }
                            // Sequences shorter than three digits get g_csOctalPad in front before
                            // parsing.
                            if (octal.Length < 3)
                                octal = g_csOctalPad + octal;
                            // Char.IsDigit also accepts 8 and 9, which Convert.ToInt32 rejects in
                            // base 8. That failure, like any other here, is rethrown as a
                            // PDFException whose message is looked up under g_csInvalidOctalKey.
                            try
                            {
                                string s = ((char)Convert.ToInt32(octal, 8)).ToString();
                                write.Write(PdfConverter.StringToBytes(s), 0, s.Length);
                            }
                            catch
                            {
                                throw new PDFException(PdfConstants.ResourceStore.GetString(g_csInvalidOctalKey));
                            }
                            break;
                        default:
                            //the backslash is dropped, the next char is handled on its own
                            break;
                    }
                }
                else
                    write.WriteByte(data[i]);
            }

            return write.ToArray();
        }

        /// <summary>
        /// Formats the char codes of the given string.
        /// </summary>
        /// <param name="str">String whose char codes are formatted.</param>
        /// <returns>The formatted char codes.</returns>
        protected static string FormatCharCodes(string str)
        {
            // Each character's numeric code is formatted with g_csCharCodeFormat under the
            // invariant culture, and the pieces are joined with no separator.
            StringBuilder s = new StringBuilder();
            for (int index = 0; index < str.Length; ++index)
                s.Append(((int)str[index]).ToString(g_csCharCodeFormat,
                                    System.Globalization.CultureInfo.InvariantCulture));

            return s.ToString();
        }

        /// <summary>
        /// Writes the serialized string to the given stream.
        /// The string is surrounded by '(' and ')' or '&lt;' and '&gt;'
        /// depending upon the IsHex property.
        /// </summary>
        /// <param name="writer">Output writer.</param>
        /// <returns>Number of bytes written.</returns>
        public override int Write(PdfWriter writer)
        {
            string s = StripMarkers();
            BinaryWriter output = writer.Writer;
            // count starts at 2 to cover the opening and closing delimiter bytes.
            int count = 2;

            if (IsHex)
            {
                output.Write((byte)'<');

                // A null or empty value still produces the byte-order mark on its own, and a value
                // that already starts with U+FEFF is not given a second one.
                if (s == null || s == "")
                    s = "\uFEFF";
                if (s[0] != '\uFEFF')
                    s = '\uFEFF' + s;

                byte[] buf;
                // When encrypting, the big-endian UTF-16 bytes are encrypted with LastObjectNumber
                // and 0 as arguments and then turned into text by BytesToNumberList. Otherwise the
                // character codes are formatted directly, with no byte encoding first.
                if (writer.EncryptionState != null && writer.IsEncrypted)
                {
                    buf = Encoding.BigEndianUnicode.GetBytes(s);
                    buf = writer.EncryptionState.EncryptObject(buf, writer.LastObjectNumber, 0);
                    s = PdfConverter.BytesToNumberList(buf);
                    buf = PdfConverter.StringToBytes(s);
                }
                else
                {
                    s = FormatCharCodes(s);
                    buf = PdfConverter.StringToBytes(s);
                }

                // The hex body also passes through EscapeBytes, while count grows by s.Length, the
                // length of the formatted text.
                buf = EscapeBytes(buf);
                output.Write(buf);
                count += s.Length;
                output.Write((byte)'>');
            }
            else
            {
                if (Bytes == null)
                {
                    // Text is encoded only when Bytes is still null. EncodeUtf16 with the mark
                    // requested returns at least the two mark bytes.
                    byte[] buf = EncodeUtf16(s, true);
                    if (buf != null)
                        Bytes = buf;
                    else
                        Bytes = new byte[0];
                }

                output.Write((byte)'(');

                // Encryption runs before escaping, so any parenthesis or backslash bytes produced
                // by EncryptObject are escaped afterwards. Both results go to data and Bytes keeps
                // the plain form, so a second write gives the same output.
                byte[] data = Bytes;
                if (writer.EncryptionState != null && writer.IsEncrypted)
                    data = writer.EncryptionState.EncryptObject(data, writer.LastObjectNumber, 0);

                data = EscapeBytes(data);
                output.Write(data);
                // count adds the escaped length, so the escape prefixes are included in the total.
                count += data.Length;
                output.Write((byte)')');
            }

            return count;
        }

        #region Constant definitions
        /// <summary>
        /// These strings are computed once, when the type is initialized, by
        /// StringDecryptor.Decrypt, and are shared by every instance and by the static helpers.
        /// </summary>
        protected static readonly string g_csESCReturn = StringDecryptor.Decrypt("cpbhfajh", 1112240534);

        protected static readonly string g_csFormFeedEsc = StringDecryptor.Decrypt("lhaaciha", 1994194975);

        protected static readonly string g_csBackspaceEsc = StringDecryptor.Decrypt("khgenhne", 1108100638);

        protected static readonly string g_csTabEsc = StringDecryptor.Decrypt("gpiblaac", 932059290);

        protected static readonly string g_csNLEsc = StringDecryptor.Decrypt("enpcdogd", 16985976);

        protected static readonly string g_csLParenEsc = StringDecryptor.Decrypt("egii", 588679176);
        protected static readonly string g_csRParenEsc = StringDecryptor.Decrypt("cmdn", 275632998);
        protected static readonly string g_csBackslashEsc = StringDecryptor.Decrypt("mjnp", 1435303232);

        protected static readonly string g_csOctalPad = StringDecryptor.Decrypt("fihd", 364328789);
        protected static readonly string g_csInvalidOctalKey = StringDecryptor.Decrypt("jiglkknlkkemjklmdkcnbkjndjaonjhohhooiifpgjmpaidaiika", 735491648);

        protected static readonly string g_csCharCodeFormat = StringDecryptor.Decrypt("gjelpell", 739095582);
        #endregion

        /// <summary>
        /// Converts the passed string into a byte array encoded
        /// as big endian UTF16, optionally preceded by the BOM.
        /// </summary>
        /// <param name="s">String to convert into a byte array.</param>
        /// <param name="bBOM">True to include the BOM charecters
        /// in the converted array.</param>
        /// <returns>Converted byte array which can be written to a file
        /// using a BinaryWriter.</returns>
        public static byte[] EncodeUtf16(string s, bool bBOM)
        {
            // Null and empty strings both give length 0, so the result is then only the two mark
            // bytes, or an empty array when bBOM is false.
            int length = 0;
            if (s != null && s != "")
                length = s.Length;

            byte[] buf = new byte[bBOM ? 2 * length + 2 : 2 * length];
            int pos = 0;

            if (bBOM)
            {
                // 254 followed by 255 is the big-endian byte-order mark FE FF.
                buf[pos++] = 254;
                buf[pos++] = 255;
            }

            for (int i = 0; i < length; ++i)
            {
                // The high byte is written first, then the low byte. Example: with bBOM true, "A"
                // (code 0x41) yields FE FF 00 41, which is four bytes, matching 2 * 1 + 2.
                buf[pos++] = (byte)(s[i] >> 8 & 255);
                buf[pos++] = (byte)(s[i] & 255);
            }

            return buf;
        }

        /// <summary>
        /// Converts a big endian UTF16 byte array into a string.
        /// </summary>
        /// <param name="data">Byte array to convert.</param>
        /// <returns>The decoded string.</returns>
        public static string DecodeUtf16(byte[] data)
        {
            StringBuilder s = new StringBuilder();
            // Bytes are read in pairs with the first as the high byte, so 00 41 becomes 'A'. A
            // leading FE FF pair is decoded as the character U+FEFF and is not removed.
            for (int i = 0; i < data.Length; i += 2)
                s.Append((char)(data[i] << 8 & 65535 | data[i + 1] & 255));
            return s.ToString();
        }
    }
}
