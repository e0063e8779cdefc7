/*
 * Encodes and decodes a byte-oriented run-length scheme whose output ends with the byte 128.
 * Encode asks MeasureRun how long the run at the current position is and whether it repeats one
 * byte, then writes it as header-plus-data records. Decode reads those records up to the final
 * byte. Both streams must be seekable.
 */
using System;
using System.IO;

namespace Obretec.PDFOneCreate
{
	internal class RunLengthCodec
	{
		public static void Decode(Stream input, Stream output)
		{
			long length = input.Length;
			input.Position = length - 1L;
			byte[] value = new byte[1];
			input.Read(value, 0, 1);
			if (value[0] != 128)
			{
				throw new PDFException(PdfConstants.ResourceStore.GetString(String.Intern(StringDecoder.StringDecryptor.Decrypt("", 1755869531))));
			}
			input.Position = 0L;
			while (input.Position != length - 1L)
			{
				byte[] header = new byte[1];
				input.Read(header, 0, 1);
				// A header above 128 repeats the next byte 257 minus header times, e.g. 254 gives
				// 3 copies; a header below 128 precedes header+1 literal bytes.
				if (header[0] > 128)
				{
					input.Read(value, 0, 1);
					for (int k = 0; k < 257 - header[0]; k++)
					{
						output.Write(value, 0, 1);
					}
				}
				else
				{
					if (header[0] >= 128)
					{
						throw new PDFException(PdfConstants.ResourceStore.GetString(String.Intern(StringDecoder.StringDecryptor.Decrypt("", 673437250))));
					}
					byte[] literal = new byte[header[0] + 1];
					input.Read(literal, 0, header[0] + 1);
					output.Write(literal, 0, header[0] + 1);
				}
			}
		}

		/// <summary>
		/// Returns the run length at start, sets isRun for a repeat run and restores the position.
		/// A literal run stops before the first equal pair, e.g. A B C C gives 2 so the C pair
		/// starts the next run; a single remaining byte gives 1.
		/// </summary>
		private static long MeasureRun(long start, Stream input, ref bool isRun)
		{
			long length = input.Length;
			if (start == length)
			{
				return 0L;
			}
			long count = 0L;
			input.Position = start;
			isRun = false;
			byte[] previous = new byte[1];
			byte[] current = new byte[1];
			bool scanning = true;
			while (scanning && input.Position != length)
			{
				if (count == 0L)
				{
					input.Read(previous, 0, 1);
					count++;
				}
				else if (count == 1L)
				{
					input.Read(current, 0, 1);
					count++;
					isRun = current[0] == previous[0];
				}
				else if (isRun)
				{
					previous[0] = current[0];
					input.Read(current, 0, 1);
					if (current[0] != previous[0])
					{
						scanning = false;
					}
					else
					{
						count++;
					}
				}
				else
				{
					previous[0] = current[0];
					input.Read(current, 0, 1);
					if (current[0] != previous[0])
					{
						count++;
					}
					else
					{
						count--;
						scanning = false;
					}
				}
			}
			input.Position = start;
			return count;
		}

		public static void Encode(Stream input, Stream output)
		{
			long position = 0L;
			bool isRun = false;
			long count = 0L;
			while (position != input.Length)
			{
				long runLength = MeasureRun(position, input, ref isRun);
				count = runLength;
				if (isRun)
				{
					byte[] value = new byte[1];
					input.Read(value, 0, 1);
					while (count >= 128L)
					{
						output.WriteByte((byte)129);
						output.Write(value, 0, 1);
						count -= 128L;
					}
					if (count != 0L)
					{
						// A remainder of 1 gives header 0, which Decode reads as a one-byte
						// literal, so the byte is still restored.
						output.WriteByte((byte)(257L - count & 255L));
						output.Write(value, 0, 1);
					}
					// One byte of the run was already read.
					input.Position += runLength - 1L;
				}
				else
				{
					while (count >= 128L)
					{
						byte[] chunk = new byte[128];
						input.Read(chunk, 0, 128);
						output.WriteByte((byte)127);
						output.Write(chunk, 0, 128);
						count -= 128L;
					}
					if (count != 0L)
					{
						output.WriteByte((byte)(count - 1L & 255L));
						byte[] literal = new byte[count];
						input.Read(literal, 0, (int)(count & 255L));
						output.Write(literal, 0, (int)(count & 255L));
					}
				}
				position = input.Position;
			}
			// Decode requires this as the final byte.
			output.WriteByte((byte)128);
		}
	}
}
