/*
 * Compresses and decompresses whole PDF streams through DevelopDotNet's ZCompressor, and reverses
 * the predictors described by a stream's decode-parameter dictionary. Both codec methods read the
 * entire source from position 0 into memory. CompressStream appends to the target at its current
 * position, while DecompressStream replaces the target's contents. ApplyPngPredictor returns
 * either the source unchanged or a new MemoryStream holding the restored bytes. The static methods
 * take their level as an argument and never read the instance properties.
 */
using System;
using System.IO;
using DevelopDotNet.Compression;

namespace Obretec.PDFOneCreate
{
	internal class PdfStreamCompressor
	{
		private PDFCompressionLevel compressionLevel;
		private bool enabled;
		public PDFCompressionLevel CompressionLevel
		{
			set{ compressionLevel = value; }
			get{ return compressionLevel; }
		}
		public bool Enabled
		{
			set{ enabled = value; }
			get{ return enabled; }
		}
		public static void CompressStream(System.IO.Stream source, System.IO.Stream target, PDFCompressionLevel compressionLevel)
		{
			byte[] input = new byte[source.Length];
			source.Position = 0;
			source.Read(input, 0, input.Length);
			DevelopDotNet.Compression.CompressionLevel level;
			// Normal maps to Default, Lowest to BestSpeed and Low to a numeric level. Any other
			// value maps to BestCompression.
			switch (compressionLevel)
			{
				case PDFCompressionLevel.Normal:
					level = DevelopDotNet.Compression.CompressionLevel.Default;
					break;
				case PDFCompressionLevel.Lowest:
					level = DevelopDotNet.Compression.CompressionLevel.BestSpeed;
					break;
				case PDFCompressionLevel.Low:
					level = (DevelopDotNet.Compression.CompressionLevel) 3;
					break;
				default:
					level = DevelopDotNet.Compression.CompressionLevel.BestCompression;
					break;
			}
			byte[] output = DevelopDotNet.Compression.ZCompressor.Compress(input, level);
			target.Write(output, 0, output.Length);
		}
		public static void DecompressStream(System.IO.Stream source, System.IO.Stream target)
		{
			byte[] input = new byte[source.Length];
			source.Position = 0;
			source.Read(input, 0, input.Length);
			byte[] output = DevelopDotNet.Compression.ZCompressor.Uncompress(input);
			target.Position = 0;
			target.SetLength(0);
			target.Write(output, 0, output.Length);
		}
		public static System.IO.Stream ApplyPngPredictor(System.IO.Stream source, PDFDictionary decodeParams)
		{
			// With no parameters, the source is returned as is and is not rewound.
			if (decodeParams == null)
				return source;
			source.Position = 0;
			System.IO.Stream result = new System.IO.MemoryStream();
			int predictor = 1;
			int columns = 1;
			try
			{
				PDFObject value = decodeParams.GetValue(new PDFName(StringDecoder.StringDecryptor.Decrypt("", 1319109855)));
				if (value != null)
					predictor = (int) ((PDFInteger) value).GetInt();
				// Predictor 1 and values 3 to 9 leave the data alone. Value 2, values of 10 and
				// up, and values below 1 are decoded.
				if (predictor == 1 || (predictor >= 3 && predictor < 10))
					return source;
				value = decodeParams.GetValue(new PDFName(StringDecoder.StringDecryptor.Decrypt("", 547057342)));
				if (value != null)
					columns = (int) ((PDFInteger) value).GetInt();
				value = decodeParams.GetValue(new PDFName(StringDecoder.StringDecryptor.Decrypt("", 1745393913)));
				int colors = 1;
				if (value != null)
					colors = (int) ((PDFInteger) value).GetInt();
				if (predictor == 2)
				{
					// Each byte after the first pixel of a row was stored as its difference from
					// the same component of the pixel to its left.
					byte[] data = new byte[source.Length];
					source.Read(data, 0, data.Length);
					// With columns 4 and colors 3, a row is 12 bytes. Indexes 0–2 stay as they
					// are, and index 3 adds data[0]. Rows are therefore assumed to hold one byte
					// per component.
					for (int index = 0; index < data.Length; index++)
						if (index % (columns * colors) >= colors)
							data[index] = (byte) (data[index] + data[index - colors]);
					result.Write(data, 0, data.Length);
				}
				else
				{
					// A PNG row holds columns * colors components of BitsPerComponent bits; the
					// left neighbour of a byte is the same byte of the pixel before it.
					value = decodeParams.GetValue(new PDFName(PdfConstants.BitsPerComponentKey));
					int bits = 8;
					if (value != null)
						bits = (int) ((PDFInteger) value).GetInt();
					// With colors 3 and bits 8 this gives 3. With 1-bit grey it gives 0, which is
					// raised to 1.
					int pixelBytes = Math.Max(1, colors * bits / 8);
					// Columns becomes bytes per row. For example, 10 one-bit columns give (10 + 7)
					// / 8 = 2.
					columns = (columns * colors * bits + 7) / 8;
					if (columns < 1 || columns > source.Length)
						throw new PDFException(PdfConstants.ResourceStore.GetString(StringDecoder.StringDecryptor.Decrypt("", 640683773)));
					int[] current = new int[columns];
					// Previous starts as zeros, so the first row's Up, Average and Paeth filters
					// see a zero row above.
					int[] previous = new int[columns];
					do
					{
						byte[] row = ReadRow(source, columns);
						// The first byte of every row is the PNG filter type, 0 to 4.
						switch (row[0])
						{
							case 0:
								result.Write(row, 1, columns);
								Array.Copy(row, 1, previous, 0, columns);
								break;
							case 1:
								for (int index = 1; index < row.Length; index++)
								{
									// Sub filter: the first pixelBytes bytes are copied, and each
									// later byte adds the decoded byte one pixel to its left. The
									// mask keeps the sum in byte range.
									current[index - 1] = (index <= pixelBytes ? row[index] : row[index] + current[index - 1 - pixelBytes]) % 256 & 255;
									result.WriteByte((byte) (current[index - 1] % 256 & 255));
								}
								Array.Copy(current, previous, columns);
								break;
							case 2:
								for (int index = 1; index < row.Length; index++)
								{
									current[index - 1] = (row[index] + previous[index - 1]) % 256 & 255;
									result.WriteByte((byte) current[index - 1]);
								}
								Array.Copy(current, previous, columns);
								break;
							case 3:
								for (int index = 1; index < row.Length; index++)
								{
									// Average filter: adds the floor of (above + left) / 2, where
									// left is 0 for the first pixel.
									current[index - 1] = (row[index] + (int) Math.Floor((previous[index - 1] + (index <= pixelBytes ? 0 : current[index - 1 - pixelBytes])) / 2d)) % 256 & 255;
									result.WriteByte((byte) current[index - 1]);
								}
								Array.Copy(current, previous, columns);
								break;
							case 4:
								for (int index = 1; index < row.Length; index++)
								{
									int left = index <= pixelBytes ? 0 : current[index - 1 - pixelBytes];
									int above = previous[index - 1];
									int aboveLeft = index <= pixelBytes ? 0 : previous[index - 1 - pixelBytes];
									current[index - 1] = (row[index] + PaethPredictor(left & 255, above & 255, aboveLeft & 255)) % 256 & 255;
									result.WriteByte((byte) current[index - 1]);
								}
								Array.Copy(current, previous, columns);
								break;
							default:
								throw new PDFException(PdfConstants.ResourceStore.GetString(StringDecoder.StringDecryptor.Decrypt("", 549432202)));
						}
					}
					while (source.Position != source.Length);
				}
			}
			catch
			{
				// Every failure inside the try is replaced by one PDFException with a single
				// resource message. This includes cast errors on parameter values and the
				// filter-type error above.
				throw new PDFException(PdfConstants.ResourceStore.GetString(StringDecoder.StringDecryptor.Decrypt("", 640683773)));
			}
			// The returned MemoryStream is left positioned at its end, so callers must rewind it
			// before reading.
			return result;
		}
		private static byte[] ReadRow(System.IO.Stream source, int columns)
		{
			// If fewer bytes remain in the stream than the row needs, the tail of the row stays
			// zero.
			byte[] row = new byte[columns + 1];
			source.Read(row, 0, row.Length);
			return row;
		}
		/// <summary>
		/// Returns whichever neighbour is closest to left + above − aboveLeft, with ties favouring
		/// left, then above. For example, left 10, above 20 and aboveLeft 15 give an estimate of 15
		/// and distances of 5, 5 and 0, so aboveLeft is returned.
		/// </summary>
		private static int PaethPredictor(int left, int above, int aboveLeft)
		{
			int estimate = left + above - aboveLeft;
			int distanceLeft = Math.Abs(estimate - left);
			int distanceAbove = Math.Abs(estimate - above);
			int distanceAboveLeft = Math.Abs(estimate - aboveLeft);
			if (distanceLeft <= distanceAbove && distanceLeft <= distanceAboveLeft)
				return left;
			return distanceAbove <= distanceAboveLeft ? above : aboveLeft;
		}
	}
}
