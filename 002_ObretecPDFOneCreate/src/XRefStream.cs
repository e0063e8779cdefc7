/*
 * Builds the dictionary of a PDF cross-reference stream and reads the binary fields of its
 * entries. ReadField decodes one field of a given byte width, and Compress stamps the dictionary
 * and compresses the entry data in place.
 */
using System;
using System.Collections;
using System.IO;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Represents a cross-reference stream.
	/// </summary>
	internal class XRefStream: PDFStream
	{
		private static PDFName typeKey = new PDFName(string.Intern("Type"));
		private static PDFName xrefName = new PDFName(string.Intern("XRef"));
		public static PDFName IndexKey = new PDFName(string.Intern("W"));
		internal int[] Offsets;

		/// <summary>
		/// Reads size bytes as a big-endian unsigned number, masking each sbyte with 0xff to undo
		/// sign extension. For example, bytes 0x01 0x2C with size 2 give 300. A width of 0 or less
		/// reads nothing and gives 0, and a width above 4 gives -1.
		/// </summary>
		public static int ReadField(int size, Stream stream)
		{
			BinaryReader br = new BinaryReader(stream);
			if(size <= 0)
				return 0;

			sbyte byte1, byte2, byte3, byte4;

			switch (size)
			{
				case 1:
				{
					return br.ReadSByte() & 0xff;
				}
				case 2:
				{
					
					sbyte x, y;
					x = br.ReadSByte();
					y = br.ReadSByte();
					return (((x & 0xff) << 8) |
						(y & 0xff));
				}
				case 3:
				{
					sbyte x, y, z;
					x = br.ReadSByte();
					y = br.ReadSByte();
					z = br.ReadSByte();
					return (((x & 0xff) << 16) |
						((y & 0xff) << 8) |
						(z & 0xff));
				}
				case 4:
				{
					byte1 = br.ReadSByte();
					byte2 = br.ReadSByte();
					byte3 = br.ReadSByte();
					byte4 = br.ReadSByte();		
					return (int)(((byte1 & 0xff) << 24) & 0xffffffff)
						| ((byte2 & 0xff) << 16)
						| ((byte3 & 0xff) << 8)
						| (byte4 & 0xff);	
				}
			}
			return -1;
		}

		public XRefStream():base()
		{
			Stream = new MemoryStream();
		}

		public XRefStream(PDFDictionary d, byte[] byteArray):base(d, byteArray)
		{
			Stream = new MemoryStream();
		}

		/// <summary>
		/// Offsets must be assigned first; they are written under IndexKey.
		/// </summary>
		internal void Compress()
		{
			StreamDict.dict[typeKey] = xrefName;

			ArrayList a = new ArrayList();
			for(int i = 0; i < Offsets.Length; i++)
			{
				a.Add(new PDFInteger(Offsets[i]));
			}
			StreamDict.dict[IndexKey] = new PDFArray(a);
			PdfStreamCompressor.CompressStream(Stream, Stream, PDFCompressionLevel.Best);
		}
	}
}
