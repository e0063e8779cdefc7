/*
 * Extracts objects from a PDF object stream and assembles the dictionary for a new one. The
 * decoded data begins with a header of integer pairs, each an object number followed by an offset,
 * and the object data starts firstOffset bytes in. Each object runs to the next pair's offset, or
 * to the end of the data for the last one. ReadObjects parses every object, ReadObjectData returns
 * one, and SetStreamData is the writing side.
 */
using System;
using System.IO;
using System.Collections;
using System.Text;
using System.Text.RegularExpressions;
using System.Globalization;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Reads objects from a PDF object stream and builds the object stream dictionary.
	/// </summary>
	internal class ObjectStreamBuilder
	{
		internal PDFStream SourceStream;
		private static PDFName typeKey = new PDFName(string.Intern("Type"));
		private static PDFName objStmName = 
			new PDFName(string.Intern("ObjStm"));
		internal MemoryStream buffer;

		internal int ObjectCount;

		/// <summary>
		/// Header length and start of the object data; only the third constructor sets it,
		/// otherwise it stays 0.
		/// </summary>
		private int firstOffset;

		internal ObjectStreamBuilder()
		{
			SourceStream = new PDFStream();
			buffer = new MemoryStream();
		}

		internal ObjectStreamBuilder(PDFDictionary d, byte[] byteArray)
		{
			SourceStream = new PDFStream(d, byteArray);
			buffer = new MemoryStream();
		}

		internal ObjectStreamBuilder(PDFStream stream, int first)
		{
			SourceStream = stream;
			firstOffset = first;
			buffer = null;
		}
		/// <summary>
		/// m walks the header pairs while next stays one pair ahead to mark where the current
		/// object ends. Example: header "10 0 11 25" with first 12 gives object 10 at bytes 12 to
		/// 36 and object 11 from byte 37 to the end. Any failure, including an odd count of header
		/// numbers, becomes a PDFException carrying the original message.
		/// </summary>
		internal ArrayList ReadObjects(PdfReader2 reader)
		{
			ArrayList parsedObjects = new ArrayList();
			byte[] uncompressedStream;
			int objectNo, pdfObjOffset;
			string parsedValue;

			SourceStream.Stream.Position = 0;
			uncompressedStream = new byte[SourceStream.Stream.Length];
			SourceStream.Stream.Read(uncompressedStream,0,uncompressedStream.Length);
				
			// ASCII decoding gives one char per byte, so the same offsets index both the byte
			// array and this string.
			parsedValue = Encoding.ASCII.GetString(uncompressedStream);
			CheckObjectRange(0, firstOffset, uncompressedStream.Length);
			string header = Encoding.ASCII.GetString(uncompressedStream,0,firstOffset);

			Regex r = 
				new Regex(string.Intern("[0-9]+"));
			Match m = r.Match(header);
			// Two matches ahead is the next pair's object number; it fails when the current pair
			// is the last.
			Match next = m.NextMatch().NextMatch();

			while ( m.Success )
			{
				objectNo = Int32.Parse(m.Value, CultureInfo.InvariantCulture);
				try
				{
					m = m.NextMatch();
					pdfObjOffset = Int32.Parse(m.Value, CultureInfo.InvariantCulture);
					
					if(next.Success)
					{
						next = next.NextMatch();
						int size = Int32.Parse(next.Value, CultureInfo.InvariantCulture) - 
							pdfObjOffset;
						CheckObjectRange((long) pdfObjOffset + firstOffset, size, 
							uncompressedStream.Length);
						byte[] temp = new byte[size];
						for(int i=0; i<size; i++)
							temp[i] = uncompressedStream[i + pdfObjOffset + firstOffset];
						// Each slice goes to the reader as both bytes and text, and ParseObject(0)
						// parses it from its start.
						reader.RawData = temp;
						reader.Text = 
							parsedValue.Substring(pdfObjOffset + firstOffset, size);
					}	
					else
					{
						CheckObjectRange((long) pdfObjOffset + firstOffset, 0, 
							uncompressedStream.Length);
						reader.RawData = 
							new byte[uncompressedStream.Length - pdfObjOffset - firstOffset];
						for(int i=0; i<reader.RawData.Length; i++)
							reader.RawData[i] = uncompressedStream[
								i + pdfObjOffset + firstOffset];
						reader.Text = 
							parsedValue.Substring(pdfObjOffset + firstOffset);
					}
					PDFObject tempObj = reader.ParseObject(0);
					tempObj.ObjectNumber = objectNo;
					tempObj.OriginalObjNo = objectNo;
					parsedObjects.Add(tempObj);
					
					m = m.NextMatch();
					next = next.NextMatch();
				}
				catch(Exception e)
				{
					throw new PDFException(e.Message);
				}
			}
		
			return parsedObjects;
		}

		/// <summary>
		/// Steps two matches per pair to find objectNumber, then slices the object as ReadObjects
		/// does. It returns the text and sets rawData to the same bytes; a number absent from the
		/// header throws a PDFException.
		/// </summary>
		internal string ReadObjectData(int objectNumber, 
			ref byte[] rawData)
		{
			SourceStream.Stream.Position = 0;
			byte[] uncompressedStream=new byte[SourceStream.Stream.Length];
			SourceStream.Stream.Read(uncompressedStream, 0, uncompressedStream.Length);
		
			string parsedValue = Encoding.ASCII.GetString(uncompressedStream);
			CheckObjectRange(0, firstOffset, uncompressedStream.Length);
			string header = Encoding.ASCII.GetString(uncompressedStream,0,firstOffset);
			int target;
			byte[] Byte;

			Regex r = 
				new Regex(string.Intern("[0-9]+"));
			Match m = r.Match(header);
			string temp = null;

			while ( m.Success )
			{
				target = Int32.Parse(m.Value, CultureInfo.InvariantCulture);
				if(target == objectNumber)
				{
					try
					{
						m = m.NextMatch();
						int pdfObjOffset = Int32.Parse(m.Value, CultureInfo.InvariantCulture);

						m = m.NextMatch();
						if(m.Success)
						{
							m = m.NextMatch();
							int size = Int32.Parse(m.Value, CultureInfo.InvariantCulture)
								- pdfObjOffset;
							CheckObjectRange((long) pdfObjOffset + firstOffset, size, 
								uncompressedStream.Length);
								
							Byte = new byte[size];
							for(int i=0; i<size; i++)
								Byte[i] = uncompressedStream[
									i + pdfObjOffset + firstOffset];
							rawData = Byte;
							temp = parsedValue.Substring(pdfObjOffset + firstOffset, size);
						}
						else
						{
							CheckObjectRange((long) pdfObjOffset + firstOffset, 0, 
								uncompressedStream.Length);
							rawData = new byte[uncompressedStream.Length -
								pdfObjOffset - firstOffset];
							for(int i=0; i<rawData.Length; i++)
								rawData[i] = uncompressedStream[
									i + pdfObjOffset + firstOffset];
							temp = parsedValue.Substring(pdfObjOffset + firstOffset);
						}

						return temp;
					}
					catch(Exception e)
					{
						throw new PDFException(e.Message);
					}
				}
				m = m.NextMatch().NextMatch();
			}
				
			throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(
				StringDecoder.StringDecryptor.Decrypt("cmnicnejhnljpmckkmjkinalpkhlnmolpmfmojmmemdnhmknnlbofjiohlpojjgphlnpcleacklaljcbekjb", 490507635))));
		}


		
		/// <summary>
		/// Callers widen to long before adding firstOffset, so the sum cannot wrap. Example: start
		/// 40 and size 10 pass only if length is at least 50.
		/// </summary>
		private static void CheckObjectRange(long start, long size, long length)
		{
			if(start < 0 || size < 0 || start + size > length)
				throw new PDFException("Object offset or length lies outside the object stream.");
		}

		/// <summary>
		/// buffer.Length is read before data is appended, so bytes already in buffer count ahead of
		/// the first object. This needs the buffer that the third constructor leaves null.
		/// </summary>
		internal void SetStreamData(MemoryStream data)
		{
			Hashtable attribs = new Hashtable();
			attribs[typeKey] = objStmName;
			attribs[PDFBookmarkTree.FIRST] = new PDFInteger((int) buffer.Length);
			attribs[new PDFName(string.Intern("N"))] = new PDFInteger(ObjectCount);
			SourceStream.StreamDict = new PDFDictionary(attribs);
			data.WriteTo(buffer);
			SourceStream.Stream = buffer;
		}


	}
}
