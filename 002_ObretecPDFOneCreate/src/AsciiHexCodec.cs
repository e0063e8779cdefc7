/*
 * Converts streams to and from PDF's ASCII hexadecimal form. EncodeHex rewinds the source and, for
 * each byte, writes two characters taken from a decrypted digit table using the high and low
 * nibble, then appends one closing byte. DecodeHex rejects input whose last byte is not '>', then
 * reads from the start, skipping whitespace and pairing digits into bytes until it reaches '>'.
 */
using System;
using System.IO;

namespace Obretec.PDFOneCreate
{
	internal class AsciiHexCodec
	{
		public static void EncodeHex(System.IO.Stream source, System.IO.Stream target)
		{
			string hexDigits = StringDecoder.StringDecryptor.Decrypt("", 894098553);
			long length = source.Length;
			source.Position = 0;
			// Each pass reads one byte and writes two, so the output is twice the source length
			// plus the terminator.
			while (length != source.Position)
			{
				byte[] pair = new byte[2];
				byte value = (byte) source.ReadByte();
				pair[0] = (byte) hexDigits[value >> 4];
				pair[1] = (byte) hexDigits[value & 15];
				target.Write(pair, 0, 2);
			}
			// Only the first byte of the converted string is written.
			target.Write(PdfConverter.StringToBytes(StringDecoder.StringDecryptor.Decrypt("", 45734596)), 0, 1);
		}
		public static void DecodeHex(System.IO.Stream source, System.IO.Stream target)
		{
			long length = source.Length;
			string hexDigits = StringDecoder.StringDecryptor.Decrypt("", 56535453);
			// The end marker is checked before any decoding, so unterminated input fails without
			// writing anything.
			source.Position = length - 1;
			if (Convert.ToChar((byte) source.ReadByte()) != '>')
				throw new PDFException(PdfConstants.ResourceStore.GetString(StringDecoder.StringDecryptor.Decrypt("", 2031819017)));
			source.Position = 0;
			bool isHighDigit = false;
			string digits = "";
			char current;
			do
			{
				// The flag flips on every byte read; true means this byte is the first digit of a
				// pair.
				isHighDigit = !isHighDigit;
				byte[] buffer = new byte[1];
				if (source.Read(buffer, 0, 1) == 0)
					return;
				current = Convert.ToChar(buffer[0]);
				if (current == '>')
				{
					// When '>' follows an odd digit count, the pending digit is completed with a
					// decrypted suffix and written as a last byte. For example, "A>" stores "A"
					// and then writes it at '>'.
					if (!isHighDigit)
						target.WriteByte(Byte.Parse(digits + StringDecoder.StringDecryptor.Decrypt("", 716094133), System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture));
				}
				else if (buffer[0] == Convert.ToByte(' ') || buffer[0] == 9 || buffer[0] == 10 || buffer[0] == 13)
				{
					// Whitespace flips the flag back, so it does not count toward digit pairing.
					isHighDigit = !isHighDigit;
				}
				else if (hexDigits.IndexOf(current) == -1)
				{
					throw new PDFException(PdfConstants.ResourceStore.GetString(StringDecoder.StringDecryptor.Decrypt("", 935698493)));
				}
				else if (isHighDigit)
				{
					digits = current.ToString();
				}
				else
				{
					digits = digits + current;
					target.WriteByte(Byte.Parse(digits, System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture));
				}
			}
			while (current != '>');
		}
	}
}
