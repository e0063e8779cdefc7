using System;
using System.IO;
using System.Text;
using System.Collections;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// LZW encoder and decoder with variable code lengths.
	/// </summary>
	internal class LzwCodec
	{
		const int MinBufferedBits = 16;
		const int ClearCode = 256;
		const int EndCode = 257;

        internal static ArrayList DecodeTable = null;
        internal static ArrayList EncodeTable = null;

		private static int codeLength = 9;

		/// <summary>
		/// Decompresses the input stream into the output stream.
		/// </summary>
		/// <param name="input">Compressed data</param>
		/// <param name="output">Decompressed data</param>
		public static void Decompress(Stream input, Stream output)
		{
			int width, maskIndex, previousCode;
			char firstChar;
			int bitCount;
			uint bitBuffer, code;
			StringBuilder decoded;
			int tableCount = 0;
			uint[] masks = {511, 1023, 2047, 4095};
			byte[] data;
			int position;
			string entry;
			string text;

			data = new byte[input.Length];
			input.Position = 0;
			input.Read(data, 0, data.Length);
			position = 0;
			width = 9;
			maskIndex = 0;
			previousCode = int.MaxValue;
			entry = "";
			firstChar = 'A';
			bitCount = 0;
			bitBuffer = 0;
			decoded = new StringBuilder();
			ResetDecodeTable();

			while (position < data.Length)
			{
				while (bitCount < MinBufferedBits && position < data.Length)
				{
					bitBuffer <<= 8;
					bitBuffer |= data[position];
					bitCount += 8;
					position++;
				}

				while (bitCount >= width)
				{
					code = bitBuffer >> (bitCount - width);
					code &= masks[maskIndex];
					bitCount -= width;

					if (code == ClearCode)
					{
						ResetDecodeTable();
						width = 9;
						maskIndex = 0;
						continue;
					}

					if (code == EndCode)
					{
						position = data.Length;
						break;
					}

					if (code > DecodeTable.Count ||
						(code == DecodeTable.Count && previousCode >= DecodeTable.Count))
					{
						position = data.Length;
						break;
					}

					if (code < DecodeTable.Count)
						entry = DecodeTable[(int)code].ToString();
					else
						entry = DecodeTable[previousCode].ToString() + firstChar;

					decoded.Append(entry);
					firstChar = entry[0];
					entry = firstChar.ToString();

					if (previousCode < DecodeTable.Count)
						entry = DecodeTable[previousCode].ToString() + entry;

					DecodeTable.Add(entry);

					previousCode = (int)code;
					tableCount = DecodeTable.Count;

					if (tableCount == 511 || tableCount == 1023 || tableCount == 2047)
					{
						width++;
						maskIndex++;
					}
					else if (tableCount == 4095)
					{
						ResetDecodeTable();
						width = 9;
						maskIndex = 0;
					}
				}
			}

			text = decoded.ToString();
			output.Write(PdfConverter.StringToBytes(text), 0, text.Length);
			output.Close();
		}

		private static void ResetDecodeTable()
		{
			int index;

			if (DecodeTable != null)
				DecodeTable.Clear();
			else
				DecodeTable = new System.Collections.ArrayList();

			for (index = 0; index <= ClearCode; index++)
				DecodeTable.Add((char)index);
		}

		/// <summary>
		/// Compresses the specified bytes into the output stream.
		/// </summary>
		/// <param name="data">Input</param>
		/// <param name="output">Output</param>
		public static void Compress(byte[] data, Stream output)
		{
			int index = 0, code;
			char current;
			string prefix = string.Empty, bits = string.Empty;
			BinaryWriter writer = new BinaryWriter(output);
			int length = data.Length;

			codeLength = 9;
			ResetEncodeTable();

			while (index < length)
			{
				current = (char)data[index];

				if (!EncodeTable.Contains((prefix + current).ToString()))
				{
					//(3) string to code
					code = EncodeTable.IndexOf(prefix);

					WriteCode(code, ref bits, writer);

					EncodeTable.Add((prefix + current).ToString());
					UpdateCodeLength(ref bits);
					prefix = current.ToString();
				}
				else
					prefix += current;

				index++;
			}

			WriteCode(EncodeTable.IndexOf(prefix), ref bits, writer);
			WriteCode(EndCode, ref bits, writer);

			while (bits.Length > 0)
			{
				while (bits.Length % 8 != 0)
					bits += "0";

				writer.Write(System.Convert.ToByte(bits, 2));

				bits = string.Empty;
			}

			output.Close();
		}

		private static void UpdateCodeLength(ref string bits)
		{
			if ((EncodeTable.Count >= 512) && (EncodeTable.Count < 1024))
				codeLength = 10;
			else if ((EncodeTable.Count >= 1024) && (EncodeTable.Count < 2048))
				codeLength = 11;
			else if ((EncodeTable.Count >= 2048) && (EncodeTable.Count < 4095))
				codeLength = 12;
			else if (EncodeTable.Count == 4095)
			{
				bits = bits + "";
				codeLength = 9;
				ResetEncodeTable();
			}
		}

		private static void WriteCode(int code, ref string buffer, System.IO.BinaryWriter writer)
		{
			int index;
			string chunk, bits = string.Empty;
			byte value;
			int bit;

			for (index = 0; index < codeLength; index++)
			{
				bit = code % 2;
				bits = (bit).ToString(PdfConstants.InvariantCulture) + bits;
				code >>= 1;
			}

			buffer = buffer + bits;

			while (buffer.Length >= 8)
			{
				chunk = buffer.Substring(0, 8);

				value = System.Convert.ToByte(chunk, 2);
				writer.Write(value);

				buffer = buffer.Substring(8);
			}
        }

		private static void ResetEncodeTable()
		{
			int index;

			if (EncodeTable == null)
				EncodeTable = new ArrayList();
			else
				EncodeTable.Clear();

			index = 0;

			while (index <= ClearCode)
			{
				EncodeTable.Add(((char)index).ToString());
				index++;
			}

			EncodeTable.Add('ā'.ToString());
		}
    }

    /// <summary>
    /// A representation of a <b>Boolean</b> object.
    /// </summary>
    internal class PDFBoolean : PDFObject
    {
        private bool flag;

        /// <summary>
        /// Represents the <b>Boolean</b> value  that this object represents.
        /// </summary>
        /// <seealso cref="PDFObject"/>
        public bool Value
        {
            get { return flag; }
        }

        /// <summary>
        /// Creates a new instance of the PDFBoolean class with the specified
        /// <b>Boolean</b> value.
        /// </summary>
        /// <param name="boolValue"></param>
        public PDFBoolean(bool boolValue)
        {
            flag = boolValue;
        }

        /// <summary>
        /// Represents the <b>Boolean</b> value  that this object represents.
        /// </summary>
        /// <seealso cref="PDFObject"/>
        public bool BooleanValue
        {
            get { return flag; }
        }

        /// <summary>
        /// Writes this object into the specified writer
        /// </summary>
        /// <param name="writer">Output writer object</param>
        /// <exception cref="PDFException"></exception>
        public override int Write(PdfWriter writer)
        {
            try
            {
                writer.Writer.Write(' ');
                int byteLength = flag ? 5 : 6;
                if (flag)
                    writer.Writer.Write(
                        PdfConverter.StringToBytes(PdfConstants.TrueLiteral));
                else
                    writer.Writer.Write(
                        PdfConverter.StringToBytes(PdfConstants.FalseLiteral));
                return byteLength;
            }
            catch (IOException ioe)
            {
                throw new PDFException(ioe.Message);
            }
        }

        /// <summary>
        /// Creates a copy of this object
        /// </summary>
        /// <returns></returns>
        public override PDFObject Clone()
        {
            var tmp = new PDFBoolean(flag);
            return tmp;
        }
    }

    /// <summary>
    /// A representation of a <b>Real</b> object.
    /// </summary>
    internal class PDFReal : PDFObject, IMeasurable
    {
        private float number;

        /// <summary>
        /// Creates a new instance of the PDFReal class with the specified
        /// <b>Real</b> value.
        /// </summary>
        /// <param name="f"></param>
        public PDFReal(float f)
        {
            number = f;
        }

        /// <summary>
        /// Returns the <b>Integer</b> value of this object represents simple number.
        /// </summary>
        /// <returns></returns>
        /// <seealso cref="IMeasurable"/>
        /// <seealso cref="PDFObject"/>
        public int ToInt32()
        {
            return (int) number;
        }

        /// <summary>
        /// Returns the <b>Long</b> value of this object represents simple number.
        /// </summary>
        /// <returns></returns>
        /// <seealso cref="IMeasurable"/>
        /// <seealso cref="PDFObject"/>
        public long ToInt64()
        {
            return (long) number;
        }

        /// <summary>
        /// Returns the <b>Float</b> value of this object represents simple number.
        /// </summary>
        /// <returns></returns>
        /// <seealso cref="IMeasurable"/>
        /// <seealso cref="PDFObject"/>
        public float ToSingle()
        {
            return number;
        }

        /// <summary>
        /// Returns the <b>Float</b> value  that this object represents.
        /// </summary>
        /// <seealso cref="PDFObject"/>
        public float Measure()
        {
            return number;
        }

        /// <summary>
        /// Writes this object into the specified writer
        /// </summary>
        /// <param name="writer">Output writer object</param>
        /// <exception cref="PDFException"></exception>
        public override int Write(PdfWriter writer)
        {
            var realString = ' ' + number.ToString(PdfConstants.NumberFormatPattern, 
                PdfConstants.InvariantCulture);
            try
            {
                writer.Writer.Write(PdfConverter.StringToBytes(realString));
            }
            catch (IOException ioe)
            {
                throw new PDFException(ioe.Message);
            }
            return realString.Length;
        }

        /// <summary>
        /// Creates a copy of this object
        /// </summary>
        /// <returns></returns>
        public override PDFObject Clone()
        {
            return new PDFReal(number);
        }

    }
}
