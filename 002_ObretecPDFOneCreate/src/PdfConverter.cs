/*
 * Provides static conversion helpers for building PDF output: text to and from bytes, hex and
 * numeric-code strings; integers to and from big-endian byte arrays; System.Drawing colours to and
 * from RGB or CMYK component values; and unit and coordinate conversions to points. PDF page boxes
 * become top-down rectangles, page-range text becomes sorted page lists, and placeholders in
 * header and footer text are filled in. Every method is stateless and independent of the others.
 * The exceptions are the byte-order swappers, which build on the byte-array converters, and
 * ToPageRectangle, which reads each array entry through ReadNumber.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Text;
using Obretec.PDFOneCreate;

namespace Obretec.PDFOneCreate
{
    /// <summary>
    /// All members are static and keep no state, so they can be called in any order.
    /// </summary>
    internal class PdfConverter
    {
        /// <summary>
        /// Narrows each UTF-16 char to its low 8 bits, so the array always has one byte per char.
        /// Chars above 0xFF lose their high byte; for example, U+0100 becomes 0x00.
        /// </summary>
        public static byte[] StringToBytes(string text) 
        {
            byte[] result = new byte[text.Length];

            for (int index = 0; index < text.Length; index++)
            {
                result[index] = (byte)text[index];
            }
            return result;
            
        }

        /// <summary>
        /// Reverse of StringToBytes for the 0–255 range: each byte becomes the char with the same
        /// code, so 0x41 gives 'A'.
        /// </summary>
        public static string BytesToString(byte[] bytes)
        {
            StringBuilder result = new StringBuilder();

            for (int index = 0; index < bytes.Length; index++)
            {
                result.Append(System.Convert.ToChar(bytes[index]));
            }
            return result.ToString();
        }

        /// <summary>
        /// Formats every byte with the same numeric format string and concatenates the results with
        /// no separator between values.
        /// </summary>
        public static string BytesToNumberList(byte[] bytes)
        {
            StringBuilder result = new StringBuilder();
            
            for (int index = 0; index < bytes.Length; index++)
            {
                result.Append(
                    bytes[index].ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("ndffeplf", 1624659141)), 
                    System.Globalization.CultureInfo.InvariantCulture));
            }
            return result.ToString();        
        }

        /// <summary>
        /// Uses the invariant culture so the decimal separator does not follow the machine's
        /// regional settings.
        /// </summary>
        public static string FloatToString(float value)
        {
            return value.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("ahnplgeanflakfcbhfjbefac", 1874591040)),
                PdfConstants.InvariantCulture);
        }

        /// <summary>
        /// Converts a four-number PDF box [x1 y1 x2 y2], whose origin is bottom-left, into a
        /// top-down RectangleF. The corners may be in any order because min, max and abs normalise
        /// them. With [100 200 300 500] on a page 792 high, and zero CropLeft and BorderBottom, the
        /// result is x=100, y=792-500=292, width 200, height 300. Entries that are neither real nor
        /// integer read as -1 through ReadNumber.
        /// </summary>
        public static System.Drawing.RectangleF ToPageRectangle(
            PDFArray array,
            PDFPage page)
        {
            ArrayList items = array.Items;
            float left = ReadNumber((PDFObject)items[0x00]);
            float bottom = ReadNumber((PDFObject)items[0x01]);
            float right = ReadNumber((PDFObject)items[0x02]);
            float top = ReadNumber((PDFObject)items[0x03]);
            float x = Math.Min(left, right);
            float width = Math.Abs(left - right);
            // The Y axis is flipped: the higher of the two PDF y values is the top edge, and its
            // distance from the page height becomes the top-down y.
            float y = page.PageHeight - Math.Max(bottom, top);
            float height = Math.Abs(bottom - top);
            // Shifts the rectangle by the page's CropLeft and BorderBottom so that it is relative
            // to those offsets rather than the raw page origin.
            x -= page.CropLeft;
            y -= page.BorderBottom;
            return new System.Drawing.RectangleF(x, y, width, height);
        }
        
        /// <summary>
        /// Decodes big-endian UTF-16 pairs and always skips the first two bytes. The loop stops
        /// before the final pair, which is handled afterwards. For {FE FF 00 41 00 42} the loop
        /// adds 0x0041 'A', and the even-length branch adds 0x0042 'B', giving "AB".
        /// </summary>
        public static string BytesToUnicodeString(byte[] bytes)
        {
            StringBuilder result = new StringBuilder();
            int code;

            // The bound Length-2 leaves the last pair (or the lone last byte) for the branch
            // below, so it is not appended twice.
            for (int index = 2; index < bytes.Length - 2; index += 2)
            {
                code = 0;
                code |= bytes[index] << 8;
                code |= bytes[index + 1];
                result.Append((char)code);
            }

            // With an odd length the last byte stands alone and becomes the high byte of a char
            // whose low byte is zero.
            if (bytes.Length % 2 != 0)
            {
                code = 0;
                code |= bytes[bytes.Length - 1] << 8;
                result.Append((char)code);
            }
            else if (bytes.Length > 2)
            {
                code = 0;
                code |= bytes[bytes.Length - 2] << 8;
                code |= bytes[bytes.Length - 1];
                result.Append((char)code);
            }
            return result.ToString();
        }

        /// <summary>
        /// Reads two hex digits per byte, so "0A1F" gives {0x0A, 0x1F}. A trailing odd digit is
        /// dropped because the length is halved with integer division. Non-hex characters make
        /// byte.Parse throw FormatException.
        /// </summary>
        public static byte[] HexStringToBytes(string text)
        {
            byte[] result = new byte[text.Length / 2];
            for (int i = 0, j = 0; i < result.Length; i++, j += 2)
            {
                result[i] = byte.Parse(text.Substring(j, 2),
                    System.Globalization.NumberStyles.HexNumber, 
                    System.Globalization.CultureInfo.InvariantCulture);
            }

            return result;
        }

        /// <summary>
        /// The cast keeps the bit pattern, so -1 becomes 0xFF.
        /// </summary>
        public static byte[] SByteToBytes(sbyte value)
        {
            byte[] result = new byte[1];
            result[0x00] = (byte)value;
            return result;
        }

        /// <summary>
        /// Writes the value big-endian, high byte first: 0x1234 gives {0x12, 0x34}, and -2 gives
        /// {0xFF, 0xFE}.
        /// </summary>
        public static byte[] Int16ToBytes(short value)
        {
            byte[] result = new byte[2];
            result[0x00] = (byte)((value >> 0x08) & 0xFF);
            result[0x01] = (byte)((value & 0xFF));
            return result;
        }
        /// <summary>
        /// Fills the array from the end, taking the low byte each time and shifting right. The
        /// result is big-endian: 0x12345678 gives {12, 34, 56, 78}. Masking with 0xFF keeps
        /// negative values correct even though the shift is arithmetic.
        /// </summary>
        public static byte[] Int32ToBytes(int value)
        {
            byte[] result = new byte[4];
            for (int index = 3; index >= 0; index--)
            {
                result[index] = (byte)(value & 0xFF);
                value >>= 8;
            }
            return result;
        }

        /// <summary>
        /// Same big-endian scheme as Int32ToBytes, stretched to eight bytes.
        /// </summary>
        public static byte[] Int64ToBytes(long value) 
        {
            byte[] result = new byte[8];
            for (int index = 7; index >= 0; index--)
            {
                result[index] = (byte)(value & 0xFF);
                value >>= 8;
            }
            return result;
        }
        /// <summary>
        /// Reads only the first byte and reinterprets its bits, so 0xFF gives -1.
        /// </summary>
        public static sbyte BytesToSByte(byte[] bytes)
        {
            return (sbyte)bytes[0];
        }

        /// <summary>
        /// Also produces big-endian order. It does this by shifting the wanted byte to the top and
        /// then down by 24.
        /// </summary>
        public static byte[] UInt32ToBytes(uint value)
        {
            byte[] result = new byte[4];
            
            for (int index = 0; index < 4; index++)
            {
                // For 0xAABBCCDD and index 1, the left shift by 8 drops 0xAA, and shifting right
                // by 24 leaves 0xBB.
                result[index] = (byte)((value << 8 * index) >> 24);
            }
            return result;
        }

        /// <summary>
        /// Inverse of UInt32ToBytes: bytes[0] becomes the most significant byte. Only the first
        /// four bytes are read.
        /// </summary>
        public static uint BytesToUInt32(byte[] bytes)
        {
            return (uint)(bytes[0x00] << 24) + (uint)(bytes[0x01] << 16) + (uint)((bytes[0x02] << 8)) + bytes[0x03];
        }

        /// <summary>
        /// Returns the colour as space-separated numbers with no operator appended. A style of 0
        /// gives three RGB fractions from 0 to 1, each channel divided by 255. Any other style
        /// gives four CMYK fractions. All numbers use the invariant culture so the decimal
        /// separator is fixed.
        /// </summary>
        public static string ColorToPdfOperator(System.Drawing.Color color, ToggleState style)
        {
            StringBuilder result = new StringBuilder();

            if (style == 0)
            {
                double red = (double)(color.R / (double)0xFF);
                result.Append(red.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("gjgbbjnbdiecailcnhcdkhjd", 165811814)), PdfConstants.InvariantCulture));
                result.Append(' ');
                double green = (double)(color.G / (double)0xFF);
                result.Append(green.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("jinkeielghlldhcmahjmngan", 1129753945)), PdfConstants.InvariantCulture));
                result.Append(' ');
                double blue = (double)(color.B / (double)0xFF);
                result.Append(blue.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("pfidkfpdmegejenegeefdelf", 1812543535)), PdfConstants.InvariantCulture));
                return result.ToString();
            }

            // Gray is the luminance of the colour, from 0 (black) to 1 (white).
            if (style == ToggleState.Gray)
                return ((0.299 * color.R + 0.587 * color.G + 0.114 * color.B) / 0xFF).ToString(PdfConstants.NumberFormatPattern, PdfConstants.InvariantCulture);

            // CMYK is derived by inverting each channel and pulling out the common part as black.
            // For (255,128,0) this gives c=0, m=127, y=255, k=0. The result is then c=0, m≈0.498,
            // y=1, k=0.
            double cyan = 0xFF - (double)color.R;
            double magenta = 0xFF - (double)color.G;
            double yellow = 0xFF - (double)color.B;
            double black = Math.Min(Math.Min(cyan, magenta), yellow);

            // Pure black gives k=255. Subtracting alone then yields c=m=y=0, which avoids dividing
            // by 255-255=0.
            if (black == 0xFF)
            {
                cyan = cyan - black;
                magenta = magenta - black;
                yellow = yellow - black;
            }
            else
            {
                // Rescales the colour left over after removing black to the 0–1 range.
                cyan = (cyan - black) / (0xFF - black);
                magenta = (magenta - black) / (0xFF - black);
                yellow = (yellow - black) / (0xFF - black);
            }
            // Black is scaled to 0–1 last, after it has been used in the divisions above.
            black /= 0xFF;

            result.Append(cyan.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("kdgcfdnchcedecldbcceobje", 686958090)), PdfConstants.InvariantCulture));
            result.Append(' ');
            result.Append(magenta.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("jfojeffkgemkdedlaeklndbm", 252747305)), PdfConstants.InvariantCulture));
            result.Append(' ');
            result.Append(yellow.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("cmnknlelpkllmkcmjkjmgkan", 785690002)), PdfConstants.InvariantCulture));
            result.Append(' ');
            result.Append(black.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("kimofidphhkpehbabhiaogpa", 1551690842)), PdfConstants.InvariantCulture));
            return result.ToString();
        }

        /// <summary>
        /// Same CMYK split as ColorToPdfOperator, but every component stays on the 0–255 scale. For
        /// (255,128,0) the bytes are {0, 127, 255, 0}. Black is stored raw, without normalising.
        /// </summary>
        public static byte[] ColorToCmykBytes(System.Drawing.Color color)
        {
            double cyan = 255d - color.R;
            double magenta = 255d - color.G;
            double yellow = 255d - color.B;
            double black = Math.Min(Math.Min(cyan, magenta), yellow);

            // Each value is the colour remaining after black, as a share of the non-black range,
            // multiplied back up to 255.
            double cyanValue = black == 0xFF ? 0d : ((cyan - black) / ((double)0xFF - black)) * (double)0xFF;
            double magentaValue = black == 0xFF ? 0d : ((magenta - black) / ((double)0xFF - black)) * (double)0xFF;
            double yellowValue = black == 0xFF ? 0d : ((yellow - black) / ((double)0xFF - black)) * (double)0xFF;

            byte[] result = new byte[4];
            // The byte casts truncate fractions rather than rounding them.
            result[0x00] = (byte)cyanValue;
            result[0x01] = (byte)magentaValue;
            result[0x02] = (byte)yellowValue;
            result[0x03] = (byte)black;
            return result;
        }
        /// <summary>
        /// Returns the colour as PDFReal components: three RGB fractions when style is 0, otherwise
        /// four CMYK fractions computed as in ColorToPdfOperator. A colour equal to
        /// Color.Transparent gives an empty list.
        /// </summary>
        public static System.Collections.ArrayList ColorToComponents(System.Drawing.Color color, ToggleState style)
        {
            System.Collections.ArrayList result = new ArrayList();
            if (color == System.Drawing.Color.Transparent)
            {
                return result;
            }

            // RGB channels are divided by 255, so 128 becomes about 0.502.
            if (style == 0)
            {
                result.Add(new PDFReal((float)(color.R / 255d)));
                result.Add(new PDFReal((float)(color.G / 255d)));
                result.Add(new PDFReal((float)(color.B / 255d)));
                return result;
            }

            // For the CMYK path, the pure-black case again skips the division, because 255-black
            // would be zero.
            double cyan = 255d - color.R;
            double magenta = 255d - color.G;
            double yellow = 255d - color.B;
            double black = Math.Min(Math.Min(cyan, magenta), yellow);

            if (black == 255d)
            {
                cyan = cyan - black;
                magenta = magenta - black;
                yellow = yellow - black;
            }
            else
            {
                cyan = (cyan - black) / (255d - black);
                magenta = (magenta - black) / (255d - black);
                yellow = (yellow - black) / (255d - black);
            }
            black /= 255d;

            result.Add(new PDFReal((float)cyan));
            result.Add(new PDFReal((float)magenta));
            result.Add(new PDFReal((float)yellow));
            result.Add(new PDFReal((float)black));
            return result;
        }

        /// <summary>
        /// Inverse of the RGB path of ColorToComponents. Each component from 0 to 1 is multiplied
        /// by 255 and truncated, so 0.5 gives 127 and the integer 1 gives 255. Entries that are
        /// neither PDFInteger nor PDFReal leave their channel at 0. Values outside 0–1 give channel
        /// numbers outside 0–255, which Color.FromArgb rejects with an ArgumentException.
        /// </summary>
        public static System.Drawing.Color ComponentsToColor(ArrayList components)
        {
            int red = 0;
            int green = 0;
            int blue = 0;

            // An empty list means no colour and gives Transparent. A list of one or two entries is
            // read as a single grey level taken from the first entry.
            if (components.Count < 3)
            {
                if (components.Count == 0)
                {
                    return System.Drawing.Color.Transparent;
                }
                if (components[0] is PDFInteger)
                {
                    red = (int)(((PDFInteger)components[0]).GetInt() * 255d);
                }
                else if (components[0] is PDFReal)
                {
                    red = (int)(((PDFReal)components[0]).ToSingle() * 255d);
                }
                green = red;
                blue = red;
                return System.Drawing.Color.FromArgb(red, green, blue);
            }

            // With three or more entries, only the first three are read, as red, green and blue;
            // any extra entries are ignored.
            if (components[0] is PDFInteger)
            {
                red = (int)(((PDFInteger)components[0]).GetInt() * 255d);
            }
            else if (components[0] is PDFReal)
            {
                red = (int)(((PDFReal)components[0]).ToSingle() * 255d);
            }

            if (components[1] is PDFInteger)
            {
                green = (int)(((PDFInteger)components[1]).GetInt() * 255d);
            }
            else if (components[1] is PDFReal)
            {
                green = (int)(((PDFReal)components[1]).ToSingle() * 255d);
            }

            if (components[2] is PDFInteger)
            {
                blue = (int)(((PDFInteger)components[2]).GetInt() * 255d);
            }
            else if (components[2] is PDFReal)
            {
                blue = (int)(((PDFReal)components[2]).ToSingle() * 255d);
            }
            return System.Drawing.Color.FromArgb(red, green, blue);
        }


        /// <summary>
        /// Builds a timestamp string from the current local time. Two invariant-culture formatted
        /// parts are joined, and then certain single characters are stripped from the result. A
        /// fixed string is inserted two characters before the end, another is appended, and a fixed
        /// prefix is added at the front. Each call reads the clock again.
        /// </summary>
        public static string CurrentPdfDate()
        {
            DateTime now = DateTime.Now;
            string result = now.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("kffp", 1450898661)),
                PdfConstants.InvariantCulture);
            result += now.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("amkbnlbcklic", 1640176198)),
                PdfConstants.InvariantCulture);

            // Scans the combined string and removes each occurrence of the four listed characters.
            for (int index = 0; index < result.Length; index++)
            {
                if (result.Substring(index, 1) == string.Intern(StringDecoder.StringDecryptor.Decrypt("phel", 68990034)))
                {
                    result = result.Remove(index, 1);
                }
                else if (result.Substring(index, 1) == string.Intern(StringDecoder.StringDecryptor.Decrypt("hlbn", 305844631)))
                {
                    result = result.Remove(index, 1);
                }
                else if (result.Substring(index, 1) == string.Intern(StringDecoder.StringDecryptor.Decrypt("hole", 197020589)))
                {
                    result = result.Remove(index, 1);
                }
                else if (result.Substring(index, 1) == string.Intern(StringDecoder.StringDecryptor.Decrypt("ghag", 866934812)))
                {
                    result = result.Remove(index, 1);
                }
            }
            // The insertion point depends on the length after the removals, so the removal loop
            // must run first.
            result = result.Insert(result.Length - 2, string.Intern(StringDecoder.StringDecryptor.Decrypt("iedj", 365925153)));
            result = result.Insert(result.Length, string.Intern(StringDecoder.StringDecryptor.Decrypt("anmk", 1339206825)));
            result = string.Intern(StringDecoder.StringDecryptor.Decrypt("lnadomhd", 1227108503)) + result;
            
            return result;
        }

        /// <summary>
        /// Points per unit at 72 points per inch: an inch is 72, a centimetre is 72/2.54 ≈
        /// 28.346457, a millimetre is a tenth of that, and a pica is 12. Any enum value not listed
        /// gives 1.
        /// </summary>
        public static float GetPointsPerUnit(PDFMeasurementUnit unit)
        {
            float factor = 1f;
            switch (unit)
            {
                case PDFMeasurementUnit.Inches:
                    factor = 72f;
                    break;

                case PDFMeasurementUnit.Centimeters:
                    factor = 28.346457f;
                    break;

                case PDFMeasurementUnit.Millimeters:
                    factor = 2.8346457f;
                    break;

                case PDFMeasurementUnit.Picas:
                    factor = 12f;
                    break;

                case PDFMeasurementUnit.Points:
                    factor = 1f;
                    break;
            }

            return factor;
        }

        /// <summary>
        /// Multiplies by the same factors as GetPointsPerUnit, so 2 inches gives 144 points and 10
        /// mm gives about 28.35 points. Units not listed pass the value through unchanged.
        /// </summary>
        public static float ConvertToPoints(PDFMeasurementUnit unit, float value)
        {
            float factor;
            switch (unit)
            {
                case PDFMeasurementUnit.Inches:
                    factor = 72f;
                    break;

                case PDFMeasurementUnit.Centimeters:
                    factor = 28.346457f;
                    break;

                case PDFMeasurementUnit.Millimeters:
                    factor = 2.8346457f;
                    break;

                case PDFMeasurementUnit.Picas:
                    factor = 12f;
                    break;

                case PDFMeasurementUnit.Points:
                    factor = 1f;
                    break;

                default:
                    factor = 1f;
                    break;
            }
            return value * factor;
        }

        /// <summary>
        /// Converts a top-down y in the given unit to a bottom-up PDF y in points. With a height of
        /// 792 and a value of 1 inch, the result is 792-72 = 720.
        /// </summary>
        public static float ConvertYFromUnits(PDFMeasurementUnit unit, 
            float value, float height)
        {
            float factor;
            switch (unit)
            {
                case PDFMeasurementUnit.Inches:
                    factor = 72f;
                    break;

                case PDFMeasurementUnit.Centimeters:
                    factor = 28.346457f;
                    break;

                case PDFMeasurementUnit.Millimeters:
                    factor = 2.8346457f;
                    break;

                case PDFMeasurementUnit.Picas:
                    factor = 12f;
                    break;

                case PDFMeasurementUnit.Points:
                    factor = 1f;
                    break;

                default:
                    factor = 1f;
                    break;
            }
            // The height must already be in points, because only the value is scaled before the
            // subtraction.
            return height - (value * factor);
        }
        
        /// <summary>
        /// Divides by the factors used in ConvertToPoints, so 144 points in inches gives 2.
        /// </summary>
        public static float ConvertFromPoints(PDFMeasurementUnit unit, float value)
        {
            float result;
            switch (unit)
            {
                case PDFMeasurementUnit.Inches:
                    result = value / 72f;
                    break;

                case PDFMeasurementUnit.Centimeters:
                    result = value / 28.346457f;
                    break;

                case PDFMeasurementUnit.Millimeters:
                    result = value / 2.8346457f;
                    break;

                case PDFMeasurementUnit.Picas:
                    result = value / 12f;
                    break;

                case PDFMeasurementUnit.Points:
                    result = value;
                    break;

                default:
                    result = 1f;
                    break;
            }
            return result;
        }

        /// <summary>
        /// Formats each UTF-16 code unit as an int with one fixed format string and concatenates
        /// the results with no separator.
        /// </summary>
        public static string StringToCharCodes(string text)
        {
            StringBuilder result = new StringBuilder();
            for (int index = 0; index < text.Length; index++)
            {
                int code = text[index];
                result.Append(
                    code.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("dplmkkcn", 435145595)), 
                    System.Globalization.CultureInfo.InvariantCulture));
            }
            return result.ToString();           
        }

        /// <summary>
        /// Same loop as StringToCharCodes, differing only in the format string applied to each
        /// code.
        /// </summary>
        public static string EncodeCharCodes(string text)
        {
            StringBuilder result = new StringBuilder();
            for (int index = 0; index < text.Length; index++)
            {
                int code = text[index];
                result.Append(
                    code.ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("dcmkmncl", 1643555755)),
                    System.Globalization.CultureInfo.InvariantCulture));
            }
            return result.ToString();
        }

        /// <summary>
        /// Each group of four hex digits becomes one UTF-16 char, so "00410042" gives "AB". If the
        /// length is not a multiple of 4, the last Substring throws ArgumentOutOfRangeException.
        /// </summary>
        public static string UnicodeHexToString(string text)
        {
            StringBuilder result = new StringBuilder();
            for (int index = 0x00; index < text.Length; index += 0x04)
            {
                result.Append((char)int.Parse(text.Substring(index, 0x04), System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture));
            }
            return result.ToString();
        }
        
        /// <summary>
        /// Parses a comma-separated list of single pages and dash ranges into a sorted array
        /// without duplicates. Pages above pageCount are dropped. For "1-3,2,5" with pageCount 4,
        /// the parts yield 1, 2 and 3; the second 2 is skipped and 5 is dropped, giving [1,2,3].
        /// </summary>
        public static int[] ParsePageNumbers(string pageRange, int pageCount)
        {
            int[] result = null;
            try
            {
                char[] commaSeparator = new char[1];
                commaSeparator[0] = ',';
                char[] rangeSeparator = new char[1];
                rangeSeparator[0] = '-';

                ArrayList pages = new ArrayList();
                // Each part is trimmed before marker tests and splitting, so spaces around commas
                // and dashes at the ends are allowed.
                string[] parts = pageRange.Split(commaSeparator);
                for (int partIndex = 0; partIndex < parts.Length; partIndex++)
                {
                    string part = parts[partIndex];
                    string[] bounds;
                    // A part starting with a certain marker gets a fixed prefix before splitting.
                    // A part ending with another marker gets pageCount appended, which makes the
                    // page count its upper bound.
                    if (part.Trim().StartsWith(string.Intern(StringDecoder.StringDecryptor.Decrypt("fjbm", 1837547880))))
                    {
                        bounds = (string.Intern(StringDecoder.StringDecryptor.Decrypt("fipp", 2091515732)) + part.Trim()).Split(rangeSeparator);
                    }
                    else if (part.Trim().EndsWith(string.Intern(StringDecoder.StringDecryptor.Decrypt("pdif", 1229084690))))
                    {
                        bounds = (part.Trim() + pageCount.ToString(System.Globalization.CultureInfo.InvariantCulture)).Split(rangeSeparator);
                    }
                    else
                    {
                        bounds = part.Trim().Split(rangeSeparator);
                    }

                    // Only one or two pieces are used. A part such as "1-2-3" splits into three
                    // and adds nothing, as does a blank part.
                    if (bounds.Length == 2)
                    {
                        if (bounds[0] != "" && bounds[1] != "")
                        {
                            // Both bounds must be non-empty. A reversed range such as "5-3" adds
                            // nothing because the loop condition fails at once. The upper bound is
                            // parsed again on every iteration.
                            for (int page = int.Parse(bounds[0], System.Globalization.CultureInfo.InvariantCulture);
                                page <= int.Parse(bounds[1], System.Globalization.CultureInfo.InvariantCulture); page++)
                            {
                                // Checking with Contains keeps every page once, even when ranges
                                // overlap.
                                if (page <= pageCount && !pages.Contains(page))
                                {
                                    pages.Add(page);
                                }
                            }
                        }
                    }
                    else if (bounds.Length == 1 && bounds[0] != "")
                    {
                        int page = int.Parse(bounds[0], System.Globalization.CultureInfo.InvariantCulture);
                        if (page <= pageCount && !pages.Contains(page))
                        {
                            pages.Add(page);
                        }
                    }
                }

                // ArrayList.Sort orders the boxed ints ascending, so the output order does not
                // depend on the input order.
                pages.Sort();
                if (pages.Count > 0x00)
                {
                    result = new int[pages.Count];
                    for (int index = 0x00; index < result.Length; index++)
                    {
                        result[index] = (int)pages[index];
                    }
                }
                else
                {
                    result = new int[pages.Count];
                    // With no pages collected, the array stays empty unless the trimmed input
                    // equals a specific keyword. In that case every page from 1 to pageCount is
                    // returned.
                    if (pageRange.Trim() == string.Intern(StringDecoder.StringDecryptor.Decrypt("pkjn", 497408386)))
                    {
                        result = new int[pageCount];
                        for (int page = 1; page <= pageCount; page++)
                        {
                            result[page - 1] = page;
                        }
                    }
                }
            }
            catch
            {
                // Any failure is replaced by a PDFException carrying a resource message, and the
                // original exception is not kept. This includes a null pageRange and a non-numeric
                // bound.
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecoder.StringDecryptor.Decrypt("jhjlljamakhmiiomajfnkimncidolgkojhbpmhiphhppbggangnahhebnglbigcc", 243382576))));
            }

            return result;
        }
        
        /// <summary>
        /// Replaces each of six fixed placeholder strings in the text. In order, they receive the
        /// page number, the page count, the short date, the long date, the short time and the long
        /// time. Dates and times use the current culture and read the clock separately for each
        /// replacement. Text containing none of the placeholders is returned unchanged; null text
        /// makes the first Replace throw.
        /// </summary>
        public static string ExpandPageTokens(string text, int pageNumber, int pageCount)
        {
            string result = null;
            string[] tokens = new string[6];
            tokens[0] = string.Intern(StringDecoder.StringDecryptor.Decrypt("pfonfefongmolhdpohkpjhbapfiadipaihgbkgnbkgecehlceccdkdjd", 772660771));
            tokens[1] = string.Intern(StringDecoder.StringDecryptor.Decrypt("abblgphlccplkdgmmdnmgcenoclnpaconbjoacaplbhpgcopfnealola", 655601876));
            tokens[2] = string.Intern(StringDecoder.StringDecryptor.Decrypt("cefdicmddfdefgkejgbfjgifigpffdggpengpfehnelhkaciacji", 55719174));
            tokens[3] = string.Intern(StringDecoder.StringDecryptor.Decrypt("dgdpjekpngbaniiajipaphgbjfnbdhecdilcbhcdocjdeeae", 1402073895));
            tokens[4] = string.Intern(StringDecoder.StringDecryptor.Decrypt("nllodkcpomjpaoaaeohaeooadofbammbcndcdnkcimbdfiidljpd", 1965157249));
            tokens[5] = string.Intern(StringDecoder.StringDecryptor.Decrypt("pcmkfbdljdkljfbmffimlepmfdgnhennieeondlokpbpabjp", 1775414259));
            result = text;
            result = result.Replace(tokens[0], 
                pageNumber.ToString(System.Globalization.CultureInfo.InvariantCulture));
            result = result.Replace(tokens[1], pageCount.ToString(System.Globalization.CultureInfo.InvariantCulture));
            result = result.Replace(tokens[2], System.DateTime.Now.Date.ToShortDateString());
            result = result.Replace(tokens[3], System.DateTime.Now.Date.ToLongDateString());
            result = result.Replace(tokens[4], System.DateTime.Now.ToShortTimeString());
            result = result.Replace(tokens[5], System.DateTime.Now.ToLongTimeString());
            return result;
        }

        /// <summary>
        /// Returns the image bounds with width and height converted to points, assuming 96 pixels
        /// per inch. An image 960 pixels wide becomes 960/96*72 = 720 points. X and Y are left in
        /// the unit that GetBounds reported.
        /// </summary>
        public static System.Drawing.RectangleF ImageBoundsInPoints(System.Drawing.Image image)
        {
            System.Drawing.GraphicsUnit graphicsUnit = System.Drawing.GraphicsUnit.Point;
            // GetBounds writes the unit it used into the ref argument. The Point value set before
            // the call is replaced, so the switch tests the reported unit.
            System.Drawing.RectangleF rectangleF = image.GetBounds(ref graphicsUnit);
            System.Drawing.GraphicsUnit unit = graphicsUnit;

            switch (unit)
            {
                // Units not listed, including Point itself, leave the size unchanged.
                case System.Drawing.GraphicsUnit.Pixel:
                    rectangleF.Width = (rectangleF.Width / 96f) * 72f;
                    rectangleF.Height = (rectangleF.Height / 96f) * 72f;
                    break;

                // Millimetres use the same 2.8346457 points-per-millimetre factor as
                // ConvertToPoints.
                case System.Drawing.GraphicsUnit.Millimeter:
                    rectangleF.Width *= 2.8346457f;
                    rectangleF.Height *= 2.8346457f;
                    break;

                case System.Drawing.GraphicsUnit.Inch:
                    rectangleF.Width *= 72f;
                    rectangleF.Height *= 72f;
                    break;

                case System.Drawing.GraphicsUnit.Document:
                    rectangleF.Width = rectangleF.Width / 300f * 72f;
                    rectangleF.Height = rectangleF.Height / 300f * 72f;
                    break;

                case System.Drawing.GraphicsUnit.Display:
                    rectangleF.Width = rectangleF.Width / 75f * 72f;
                    rectangleF.Height = rectangleF.Height / 75f * 72f;
                    break;
            }
            
            return rectangleF;
        }

        /// <summary>
        /// Reads a PDF number as float, whether it is stored as a real or an integer.
        /// </summary>
        public static float ReadNumber(PDFObject value)
        {
            PDFReal real = value as PDFReal;
            if (real != null)
            {
                return real.ToSingle();
            }
            PDFInteger integer = value as PDFInteger;
            if (integer != null)
            {
                return integer.GetFloat();
            }
            // Any other object type, including null, gives -1.
            return -1;
        }

        /// <summary>
        /// Reverses byte order. Int32ToBytes gives big-endian bytes, and reading them from the last
        /// index makes the low byte most significant. For example, 0x12345678 gives 0x78563412.
        /// </summary>
        public static int SwapEndianness(int value)
        {
            byte[] bytes = Int32ToBytes(value);
            int result = 0x00;
            for (int index = 0x03; index >= 0x00; index--)
            {
                result <<= 0x08;
                result |= bytes[index];
            }
            return result;
        }

        /// <summary>
        /// Same reversal for two bytes: 0x1234 gives 0x3412.
        /// </summary>
        public static short SwapEndianness(short value)
        {
            byte[] bytes = Int16ToBytes(value);
            short result = 0;
            for (int index = 0x01; index >= 0x00; index--)
            {
                result <<= 0x08;
                result |= bytes[index];
            }
            return result;
        }

        /// <summary>
        /// Same as the short overload, with the bytes taken from UInt16ToBytes.
        /// </summary>
        public static ushort SwapEndianness(ushort value)
        {
            byte[] bytes = UInt16ToBytes(value);
            ushort result = 0x00;
            for (int index = 0x01; index >= 0x00; index--)
            {
                result <<= 0x08;
                result |= bytes[index];
            }
            return result;
        }

        /// <summary>
        /// UInt32ToBytesReversed yields big-endian bytes, so reading them backwards swaps the
        /// order: 0xAABBCCDD gives 0xDDCCBBAA.
        /// </summary>
        public static uint SwapEndianness(uint value)
        {
            byte[] bytes = UInt32ToBytesReversed(value);
            uint result = 0x00;
            for (int index = 0x03; index >= 0x00; index--)
            {
                result <<= 0x08;
                result |= bytes[index];
            }
            return result;
        }
        /// <summary>
        /// Big-endian, high byte first, the same layout as Int16ToBytes.
        /// </summary>
        public static byte[] UInt16ToBytes(ushort value)
        {
            byte[] result = new byte[2];
            result[0x00] = (byte)((value >> 0x08) & 0xFF);
            result[0x01] = (byte)(value & 0xFF);
            return result;
        }

        /// <summary>
        /// Despite its name, it writes the most significant byte first, the same order as
        /// UInt32ToBytes.
        /// </summary>
        public static byte[] UInt32ToBytesReversed(uint value)
        {
            byte[] result = new byte[4];
            for (int index = 0x03; index >= 0x00; index--)
            {
                result[index] = (byte)(value & 0xFF);
                value >>= 0x08;
            }
            return result;
        }

        /// <summary>
        /// Encodes the text with a fresh Encoding for the same code page as the one passed in.
        /// Encoding.GetEncoding(int) returns the default fallbacks, so the passed instance's own
        /// fallback settings are not used.
        /// </summary>
        public static byte[] EncodeWithCodePage(string text, System.Text.Encoding encoding)
        {
            System.Text.Encoding codePageEncoding = System.Text.Encoding.GetEncoding(encoding.CodePage);
            return codePageEncoding.GetBytes(text);
        }

        /// <summary>
        /// Cuts the text at the first '[' character, so "Name[1]" gives "Name".
        /// </summary>
        internal static string StripBracketSuffix(string text)
        {
            int bracketIndex = text.IndexOf('[');
            // The test is greater than zero, so text starting with '[' or containing no '[' is
            // returned whole.
            if (bracketIndex > 0x00)
            {
                return text.Substring(0x00, bracketIndex);
            }

            return text;
        }
    }
}
