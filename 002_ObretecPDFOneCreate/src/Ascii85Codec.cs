/*
 * Converts bytes to and from a base-85 text form in which each group of four bytes becomes five
 * characters in the range 33 to 117. Encode reads the whole seekable input from its start and ends
 * with a two-byte trailer. Decode requires that trailer at the end of its input, skips whitespace
 * and reverses the mapping, throwing PDFException on malformed text.
 */
using System;
using System.IO;
namespace Obretec.PDFOneCreate
{
	internal class Ascii85Codec
	{
		private Ascii85Codec()
		{
		}
		/// <summary>
		/// Written instead of five digits when a whole four-byte group is zero; Decode accepts it
		/// only at a group boundary.
		/// </summary>
		private static byte ZeroGroupMarker = 122;
		public static void Encode(Stream input, Stream output)
		{
			byte[] digits = new byte[5];
			long length = input.Length;
			input.Position = 0L;
			ulong tuple = 0uL;
			// Index of the last byte placed in the current group, where -1 means empty; after the
			// loop it tells how long a short final group is.
			int count = -1;
			while (input.Position != length)
			{
				count++;
				switch (count)
				{
				case 0:
					tuple += (ulong)input.ReadByte() * 256uL * 256uL * 256uL;
					break;
				case 1:
					tuple += (ulong)input.ReadByte() * 256uL * 256uL;
					break;
				case 2:
					tuple += (ulong)input.ReadByte() * 256uL;
					break;
				case 3:
					tuple += (ulong)input.ReadByte();
					if (tuple == 0uL)
					{
						output.WriteByte(ZeroGroupMarker);
					}
					else
					{
						// Each digit starts at 33 and base-85 remainders are added from the
						// rightmost position, e.g. tuple 85 yields 33,33,33,34,33.
						for (int k = 0; k < 5; k++)
						{
							digits[k] = 33;
						}
						ulong value = tuple;
						int pos = 4;
						while (value != 0uL)
						{
							digits[pos] += (byte)(value % 85uL);
							pos--;
							value /= 85uL;
						}
						output.Write(digits, 0, 5);
					}
					count = -1;
					tuple = 0uL;
					break;
				}
			}
			if (count != -1)
			{
				for (int k = 0; k < 5; k++)
				{
					digits[k] = 33;
				}
				ulong value = tuple;
				int pos = 4;
				while (value != 0uL)
				{
					digits[pos] += (byte)(value % 85uL);
					pos--;
					value /= 85uL;
				}
				// A final group of count+1 bytes keeps count+2 digits, with the missing bytes left
				// as zeros in tuple, e.g. one trailing byte gives two digits.
				output.Write(digits, 0, count + 2);
			}
			output.Write(PdfConverter.StringToBytes(String.Intern(StringDecoder.StringDecryptor.Decrypt("", 855460391))), 0, 2);
		}
		public static void Decode(Stream input, Stream output)
		{
			ulong[] powers = new ulong[5];
			byte[] block = new byte[4];
			powers[4] = 1uL;
			powers[3] = powers[4] * 85uL;
			powers[2] = powers[3] * 85uL;
			powers[1] = powers[2] * 85uL;
			powers[0] = powers[1] * 85uL;
			// Seeking to the end requires a seekable input at least two bytes long.
			input.Position = input.Length - 2L;
			byte[] trailer = new byte[2];
			input.Read(trailer, 0, 2);
			if (PdfConverter.BytesToString(trailer) != String.Intern(StringDecoder.StringDecryptor.Decrypt("", 1843255665)))
			{
				throw new PDFException(PdfConstants.ResourceStore.GetString(String.Intern(StringDecoder.StringDecryptor.Decrypt("", 318876666))));
			}
			input.Position = 0L;
			int count = 0;
			ulong tuple = 0uL;
			long length = input.Length;
			while (length - 2L != input.Position)
			{
				byte ch = (byte)input.ReadByte();
				if (ch == ZeroGroupMarker)
				{
					if (count != 0)
					{
						throw new PDFException(PdfConstants.ResourceStore.GetString(String.Intern(StringDecoder.StringDecryptor.Decrypt("", 1742162720))));
					}
					output.Write(PdfConverter.UInt32ToBytes(0u), 0, 4);
					continue;
				}
				if (ch == ' ' || ch == 9 || ch == 10 || ch == 13)
				{
					continue;
				}
				if (ch < '!' || ch > 'u')
				{
					throw new PDFException(PdfConstants.ResourceStore.GetString(String.Intern(StringDecoder.StringDecryptor.Decrypt("", 816451388))));
				}
				// powers holds 85^4 down to 1, so each digit is weighted by its place in the
				// group.
				tuple += (ulong)(ch - 33) * powers[count];
				count++;
				if (count == 5)
				{
					for (int k = 0; k < 4; k++)
					{
						block[k] = 0;
					}
					ulong value = tuple;
					int pos = 3;
					while (value != 0uL)
					{
						block[pos] += (byte)(value % 256uL);
						pos--;
						value /= 256uL;
					}
					output.Write(block, 0, 4);
					count = 0;
					tuple = 0uL;
				}
			}
			// A lone leftover digit cannot encode any byte.
			if (count == 1)
			{
				throw new PDFException(PdfConstants.ResourceStore.GetString(String.Intern(StringDecoder.StringDecryptor.Decrypt("", 174647965))));
			}
			if (count > 1)
			{
				for (int k = 0; k < 4; k++)
				{
					block[k] = 0;
				}
				ulong value = tuple;
				int pos = 3;
				while (value != 0uL)
				{
					block[pos] += (byte)(value % 256uL);
					pos--;
					value /= 256uL;
				}
				// A final group of count digits yields count-1 bytes; if any dropped byte from
				// index count-1 onward is nonzero, the kept bytes are incremented by one with
				// leftward carry.
				for (int k = count - 1; k <= 3; k++)
				{
					if (block[k] != 0)
					{
						for (int carry = count - 2; carry >= 0; carry--)
						{
							block[carry]++;
							if (block[carry] != 0)
							{
								break;
							}
						}
						break;
					}
				}
				output.Write(block, 0, count - 1);
			}
		}
	}
}
