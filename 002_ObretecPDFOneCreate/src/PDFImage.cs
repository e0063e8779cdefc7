/*
 * Turns a bitmap, read from a file path or passed in, into the bytes and dictionary of a PDF image
 * stream. Either constructor fills ImageStream with raw pixel bytes (RGB or CMYK) or with JPEG
 * data, chosen by CompressionFormat and ColorSpace. ApplyCompression then sets the Filter, size,
 * bit depth and color space entries, and for raw pixels it replaces the bytes with their
 * compressed form. Write reads the stream length at the moment it is called, so running
 * ApplyCompression first makes Length match the compressed bytes.
 */
using System;
using System.IO;
using System.Drawing;
using System.Text;
using System.Drawing.Imaging;
using System.Collections;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Internal Image class
	/// </summary>
	class PDFImage : PDFWritableObject
	{
		#region Private Members

		#region Constructors
		/// <summary>
		/// Builds an empty image with only a stream and a blank resource name; Clone uses it so
		/// that copying an image decodes no bitmap.
		/// </summary>
		private PDFImage() 
		{
			ImageStream = new PDFStream();
			ResourceName = "";
		}

		#endregion

		#region Image attributes
		object sourceFile;
		object sourceObject;

		internal string ResourceName;
		
		/// <summary>
		/// Picks the storage: Degrees0 writes raw bytes that end up FlateDecode, Degrees90 writes
		/// JPEG labelled DCTDecode, and Degrees180 or Degrees270 only get one-bit DeviceGray
		/// entries in ApplyCompression.
		/// </summary>
		internal Rotation CompressionFormat;

		// The image.
		internal PDFStream ImageStream;

		/// <summary>
		/// Off writes three RGB bytes per pixel; any other value writes four CMYK bytes.
		/// </summary>
		internal ToggleState ColorSpace;

		internal int Width;

		internal int Height;

		internal float HorizontalResolution;

		internal float VerticalResolution;

		#endregion

		private bool isSourceObject = false;

		#endregion

		/// <summary>
		/// Constructor to load a file in the PDF file
		/// </summary>
		public PDFImage(string image, Rotation imageCompressionFormat, ToggleState colorSpace)
		{
			ImageStream = new PDFStream();

			ResourceName = "";

			CompressionFormat = imageCompressionFormat;

			ColorSpace = colorSpace;

			try
			{
				if (System.IO.File.Exists(image))
				{
					Bitmap bitmap = new Bitmap(image);

					this.Width = bitmap.Width;
					this.Height = bitmap.Height;

					this.VerticalResolution = bitmap.VerticalResolution;
					HorizontalResolution = bitmap.HorizontalResolution;

					// CMYK pixels are not sent through the JPEG branch, so On together with
					// Degrees90 falls back to raw bytes; for example On plus Degrees90 ends up as
					// Flate-compressed DeviceCMYK.
					switch (ColorSpace)
					{
						case ToggleState.On :
						{
							if (CompressionFormat == Rotation.Degrees90)
							{
								CompressionFormat = Rotation.Degrees0;
							}

							break;
						}
					}

					switch (CompressionFormat)
					{
						case Rotation.Degrees0:
						{
							// Pixels are written row by row from the top and left to right, with
							// no padding: a 2x3 bitmap gives 2*3*3 = 18 bytes as RGB or 2*3*4 = 24
							// as CMYK.
							for (int row = 0; row < bitmap.Height; row++)
							{
								for (int column = 0; column < bitmap.Width; column++)
								{
									Color pixel = bitmap.GetPixel(column, row);

									if (colorSpace == ToggleState.Off)
									{
										ImageStream.Stream.WriteByte(pixel.R);
										ImageStream.Stream.WriteByte(pixel.G);
										ImageStream.Stream.WriteByte(pixel.B);
									}
									else
									{
										byte[] cmyk = PdfConverter.ColorToCmykBytes(pixel);

										for (int i = 0; i < 4; i++)
										{
											ImageStream.Stream.WriteByte(cmyk[i]);
										}
									}
								}
							}

							break;
						}
						case Rotation.Degrees90:
						{
							// The JPEG encoding of the whole bitmap goes into the stream
							// unchanged, and ApplyCompression only labels it DCTDecode.
							bitmap.Save(ImageStream.Stream, ImageFormat.Jpeg);

							break;
						}
					}

					// The bitmap opened here is released once its pixels have been copied into the
					// stream.
					bitmap.Dispose();
				}
				else
				{
					throw new PDFException(PdfConstants.ResourceStore.GetString("st#EXC1201") + PdfConstants.ResourceStore.GetString("st#EXC1202") + image + PdfConstants.ResourceStore.GetString("st#EXC1203"));
				}					

			}
			catch(Exception ex)
			{
				// Every failure, including the missing-file PDFException thrown just above, is
				// rethrown as a new PDFException that keeps only the message.
				throw new PDFException(ex.Message);
			}
		}
		
		/// <summary>
		/// Constructor to create a PDF image object given a bitmap image
		/// </summary>		
		public PDFImage(Bitmap image, Rotation imageCompressionFormat, ToggleState colorSpace)
		{
			ImageStream = new PDFStream();

			ResourceName = "";

			CompressionFormat = imageCompressionFormat;

			ColorSpace = colorSpace;

			try
			{
				// The caller's bitmap is used directly and is not disposed here; the steps after
				// this match the file constructor.
				Bitmap bitmap = image;
				this.Width = bitmap.Width;
				this.Height = bitmap.Height;

				HorizontalResolution = bitmap.HorizontalResolution;
				VerticalResolution = bitmap.VerticalResolution;

				switch (ColorSpace)
				{
					case ToggleState.On :
					{
						if (CompressionFormat == Rotation.Degrees90)
						{
							CompressionFormat = Rotation.Degrees0;
						}

						break;
					}
				}

				switch (CompressionFormat)
				{
					case Rotation.Degrees0:
					{
						for (int row = 0; row < bitmap.Height; row++)
						{
							for (int column = 0; column < bitmap.Width; column++)
							{
								Color pixel = bitmap.GetPixel(column, row);

								if (colorSpace == ToggleState.Off)
								{
									ImageStream.Stream.WriteByte(pixel.R);
									ImageStream.Stream.WriteByte(pixel.G);
									ImageStream.Stream.WriteByte(pixel.B);
								}
								else
								{
									byte[] cmyk = PdfConverter.ColorToCmykBytes(pixel);

									for (int i = 0; i < 4; i++)
									{
										ImageStream.Stream.WriteByte(cmyk[i]);
									}
								}
							}
						}

						break;
					}
					case Rotation.Degrees90:
					{
						bitmap.Save(ImageStream.Stream, ImageFormat.Jpeg);

						break;
					}
				}
			}
			catch(Exception ex)
			{
				throw new PDFException(ex.Message);
			}
		}

		/// <summary>
		/// Compresses the image
		/// </summary>
		internal void ApplyCompression()
		{
			// The FlateDecode branch always uses the best compression level.
			PDFCompressionLevel tCompLevel = PDFCompressionLevel.Best;
			// Type and Subtype mark the stream as an image XObject for every format.
			ImageStream.StreamDict.dict[new PDFName("Type")] = new PDFName("XObject");
			ImageStream.StreamDict.dict[new PDFName("Subtype")] = new PDFName("Image");

			switch(CompressionFormat)
			{
				// Filter and DecodeParms are each a one-element array; the parameters carry K (-1
				// here, 0 for Degrees180) plus the pixel Columns and Rows.
				case Rotation.Degrees270:
				{
					ArrayList arr = new ArrayList();
					arr.Add(new PDFName("JBIG2Decode"));

					ImageStream.StreamDict.dict[new PDFName("Filter")] = new PDFArray(arr);

					Hashtable decodeParams = new Hashtable();
					decodeParams[new PDFName("K")] = new PDFInteger(-1);
					decodeParams[new PDFName("Columns")] = new PDFInteger(this.Width);
					decodeParams[new PDFName("Rows")] = new PDFInteger(this.Height);

					arr = new ArrayList();
					arr.Add(new PDFDictionary(decodeParams));
					ImageStream.StreamDict.dict[new PDFName("DecodeParms")] = new PDFArray(arr);
					
					break;
				}
				case Rotation.Degrees180:
				{
					ArrayList array = new ArrayList();
					array.Add(new PDFName("DCTDecode"));

					ImageStream.StreamDict.dict[new PDFName("Filter")] = new PDFArray(array);

					Hashtable decodeParams = new Hashtable();
					decodeParams[new PDFName("K")] = new PDFInteger(0);
					decodeParams[new PDFName("Columns")] = new PDFInteger(this.Width);
					decodeParams[new PDFName("Rows")] = new PDFInteger(this.Height);

					array = new ArrayList();
					array.Add(new PDFDictionary(decodeParams));
					ImageStream.StreamDict.dict[new PDFName("DecodeParms")] = new PDFArray(array);

					break;
				}
				case Rotation.Degrees90:
				{
					ImageStream.StreamDict.dict[new PDFName("Filter")] = new PDFName("DCTDecode");

					break;
				}
				case Rotation.Degrees0:
				{
					MemoryStream ms = new MemoryStream();
					// Length, not the buffer size, bounds the copy, because GetBuffer can return
					// more bytes than were written.
					ms.Write(ImageStream.Stream.GetBuffer(), 0, (int)(ImageStream.Stream.Length));

					ImageStream.Stream.Position = 0;
					ms.Position = 0;

					// Truncating before compressing makes the compressed output replace the raw
					// bytes instead of being appended after them; meanwhile ms holds the only copy
					// of the raw data.
					ImageStream.Stream.SetLength(0);

					// now compress.
					PdfStreamCompressor.CompressStream(ms, ImageStream.Stream, tCompLevel);

					ImageStream.StreamDict.dict[new PDFName("Filter")] = new PDFName("FlateDecode");

					ms.Flush();
					ms.Close();

					break;
				}
			}

			ImageStream.StreamDict.dict[new PDFName("Width")] = new PDFInteger(this.Width);
			ImageStream.StreamDict.dict[new PDFName("Height")] = new PDFInteger(this.Height);

			// The one-bit formats return early, so the 8-bit and RGB or CMYK entries below are not
			// applied to them.
			if (CompressionFormat == Rotation.Degrees180 ||
				CompressionFormat == Rotation.Degrees270)
			{
				ImageStream.StreamDict.dict[new PDFName("BitsPerComponent")] = new PDFInteger(1);
				ImageStream.StreamDict.dict[new PDFName("ColorSpace")] = new PDFName("DeviceGray");

				return;
			}

			ImageStream.StreamDict.dict[new PDFName("BitsPerComponent")] = new PDFInteger(8);

			//ColorSpace Dict
			if (CompressionFormat != Rotation.Degrees90 && ColorSpace != ToggleState.Off)
			{
				ImageStream.StreamDict.dict[new PDFName("ColorSpace")] = new PDFName("DeviceCMYK");
			}
			else
			{
				ImageStream.StreamDict.dict[new PDFName("ColorSpace")] = new PDFName("DeviceRGB");
			}
		}

		
		internal override int Write(PdfWriter writer)
		{
			// Length is taken at write time, so it reflects whatever bytes ApplyCompression left
			// in the stream.
			ImageStream.StreamDict.dict[new PDFName("Length")] = new PDFNumber(ImageStream.Stream.Length);

			// save all the image stuff.
			// all the other image attributes will go with the ImageStream.
			return (writer.WriteObject(ImageStream));
		}

		/// <summary>
		///  Returns the deeply cloned object
		/// </summary>
		public PDFImage Clone()
		{
			// Copies every field into a blank instance; the stream is copied through
			// PDFStream.Clone, which decides how deep that copy goes.
			PDFImage image = new PDFImage();

			image.sourceFile = sourceFile;
			image.sourceObject = sourceObject;

			image.sourceObject = sourceObject;

			image.isSourceObject = isSourceObject;

			image.Width = Width;
			image.Height = Height;

			image.HorizontalResolution = HorizontalResolution;
			image.VerticalResolution = VerticalResolution;

			image.ResourceName = ResourceName;

			image.CompressionFormat = CompressionFormat;

			image.ColorSpace = ColorSpace;

			image.ImageStream = (PDFStream)(this.ImageStream.Clone());

			return image;
		}

		public override bool Equals(object obj)
		{
			byte[] buffer1 = new byte[1];
			byte[] buffer2 = new byte[1];
			
			// Equality compares SHA-256 digests of the two streams' underlying buffers byte by
			// byte and stops at the first difference; obj must be a PDFImage, or the cast throws.
			buffer1 = this.ImageStream.Stream.GetBuffer();
			buffer2 = ((PDFImage)obj).ImageStream.Stream.GetBuffer();

			bool isEqual = true;

			System.Security.Cryptography.SHA256Managed sha = new System.Security.Cryptography.SHA256Managed();

			byte[] hash1 = sha.ComputeHash(buffer1);
			byte[] hash2 = sha.ComputeHash(buffer2);

			for (int k = 0; k < hash1.Length && k < hash2.Length && isEqual; k++)
			{
				if (hash1[k] != hash2[k])
				{
					isEqual = false;
				}
			}

			return isEqual;
		}
	
		public override int GetHashCode()
		{
			return this.ImageStream.Stream.GetHashCode();
		}
	}
}
