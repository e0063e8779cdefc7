/*
 * Saves the document to a stream. Finalise resets the counters, assigns object numbers, and builds
 * the catalog, fonts, fields and trailer. It then writes the header and each object in a fixed
 * order. bytesWritten is the running file position shared by every writer: AddToCrossRefTable
 * records it as an object's offset just before that object is written, and each write then adds
 * its byte count. Up to PDFVersion.V1_4 the file ends with a classic table; later versions also
 * write object streams and end with a binary cross-reference stream. Objects borrowed from other
 * documents are copied last.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Globalization;
using System.IO;

namespace Obretec.PDFOneCreate
{
	public abstract partial class CstPDFDoc : Component
	{
		/// <summary>
		/// Each entry is a one-byte type, a field offsetWidth bytes wide and a two-byte field. Type
		/// 1 holds the file offset and generation; type 2 holds the containing object stream and
		/// the index within it. offsetArray, generations, objStreamId, objStreamPos and the
		/// adjusted objectRun must already be filled in by Finalise.
		/// </summary>
		internal void WriteCrossReferenceStream()
		{
			// prepare cross refernce stream
			if (reader == null)
				crossReferenceTable = new XRefTable(offsetArray, generations, null);
			else
				crossReferenceTable = reader.CrossRefTable;

			long[] offsets = crossReferenceTable.SortedOffsets;
			offsets = new long[offsetArray.Count];
			for (int i = 0; i < offsetArray.Count; i++)
				offsets[i] = long.Parse(offsetArray[i].ToString(), CultureInfo.InvariantCulture);
			// After sorting, the last element is the largest offset, and only that value decides
			// the field width.
			Array.Sort(offsets);
			long maxOffset = offsets[offsets.Length - 1];

			int offsetWidth;
			// A largest offset of 300 fails the first test and gets 2 bytes; 70000 gets 4.
			if (maxOffset < Math.Pow(2, 8))
				offsetWidth = 1;
			else if (maxOffset < Math.Pow(2, 15))
				offsetWidth = 2;
			else if (maxOffset < Math.Pow(2, 32))
				offsetWidth = 4;
			else
				offsetWidth = 8;

			// These widths tell a reader how to split each fixed-size entry, so they must match
			// the bytes written below.
			crossRefStream.Offsets = new int[]{1, offsetWidth, 2};

			MemoryStream stream = crossRefStream.Stream;
			byte[] byteArray;

			// entry of object 0
			stream.WriteByte(0);
			// Object 0 heads the free list: type 0, next free object 0, and a generation of -1.
			switch (offsetWidth)
			{
				case 1 :
					stream.WriteByte(0);
					break;

				case 2 :
					byteArray = PdfConverter.Int16ToBytes(0);
					stream.Write(byteArray, 0, byteArray.Length);
					break;

				case 4 :
					byteArray = PdfConverter.Int32ToBytes(0);
					stream.Write(byteArray, 0, byteArray.Length);
					break;

				case 8 :
					byteArray = PdfConverter.Int64ToBytes(0L);
					stream.Write(byteArray, 0, byteArray.Length);
					break;
			}
			byteArray = PdfConverter.Int16ToBytes(-1);
			stream.Write(byteArray, 0, byteArray.Length);

			// Objects listed in objStreamId live inside an object stream and get type 2; all
			// others get type 1 with a direct offset. Numbers run from 1 to objectRun - 1.
			switch (offsetWidth)
			{
				case 1 :
					for (int objNo = 1; objNo < objectRun; objNo++)
					{
						int type = objStreamId.ContainsKey(objNo) ? 2 : 1;
						stream.WriteByte((byte)type);

						if (type != 2)
						{
							stream.WriteByte((byte)(long)offsetArray[objNo]);
							byteArray = PdfConverter.Int16ToBytes((short)(int)generations[objNo]);
							stream.Write(byteArray, 0, byteArray.Length);
						}
						else
						{
							stream.WriteByte((byte)(int)objStreamId[objNo]);
							byteArray = PdfConverter.Int16ToBytes((short)(int)objStreamPos[objNo]);
							stream.Write(byteArray, 0, byteArray.Length);
						}
					}
					break;

				case 2 :
					for (int objNo = 1; objNo < objectRun; objNo++)
					{
						int type = objStreamId.ContainsKey(objNo) ? 2 : 1;
						stream.WriteByte((byte)type);

						if (type != 2)
						{
							// Parsing through ToString converts the boxed ArrayList value to the
							// field's type; a value outside short range throws OverflowException.
							short offset = short.Parse(offsetArray[objNo].ToString(), CultureInfo.InvariantCulture);
							byteArray = PdfConverter.Int16ToBytes(offset);
							stream.Write(byteArray, 0, byteArray.Length);

							short generation = short.Parse(generations[objNo].ToString(), CultureInfo.InvariantCulture);
							byteArray = PdfConverter.Int16ToBytes(generation);
							stream.Write(byteArray, 0, byteArray.Length);
						}
						else
						{
							int streamId = (int)objStreamId[objNo];
							short streamNo = short.Parse(streamId.ToString(CultureInfo.InvariantCulture), CultureInfo.InvariantCulture);
							byteArray = PdfConverter.Int16ToBytes(streamNo);
							stream.Write(byteArray, 0, byteArray.Length);

							short position = short.Parse(objStreamPos[objNo].ToString(), CultureInfo.InvariantCulture);
							byteArray = PdfConverter.Int16ToBytes(position);
							stream.Write(byteArray, 0, byteArray.Length);
						}
					}
					break;

				case 4 :
					for (int objNo = 1; objNo < objectRun; objNo++)
					{
						int type = objStreamId.ContainsKey(objNo) ? 2 : 1;
						stream.WriteByte((byte)type);

						if (type != 2)
						{
							int offset = int.Parse(offsetArray[objNo].ToString(), CultureInfo.InvariantCulture);
							byteArray = PdfConverter.Int32ToBytes(offset);
							stream.Write(byteArray, 0, byteArray.Length);

							short generation = short.Parse(generations[objNo].ToString(), CultureInfo.InvariantCulture);
							byteArray = PdfConverter.Int16ToBytes(generation);
							stream.Write(byteArray, 0, byteArray.Length);
						}
						else
						{
							int streamNo = int.Parse(objStreamId[objNo].ToString(), CultureInfo.InvariantCulture);
							byteArray = PdfConverter.Int32ToBytes(streamNo);
							stream.Write(byteArray, 0, byteArray.Length);

							short position = short.Parse(objStreamPos[objNo].ToString(), CultureInfo.InvariantCulture);
							byteArray = PdfConverter.Int16ToBytes(position);
							stream.Write(byteArray, 0, byteArray.Length);
						}
					}
					break;

				case 8 :
					for (int objNo = 1; objNo < objectRun; objNo++)
					{
						int type = objStreamId.ContainsKey(objNo) ? 2 : 1;
						stream.WriteByte((byte)type);

						if (type == 2)
						{
							byteArray = PdfConverter.Int64ToBytes((long)(int)objStreamId[objNo]);
							stream.Write(byteArray, 0, byteArray.Length);
							byteArray = PdfConverter.Int16ToBytes((short)(int)objStreamPos[objNo]);
							stream.Write(byteArray, 0, byteArray.Length);
						}
						else
						{
							byteArray = PdfConverter.Int64ToBytes((long)offsetArray[objNo]);
							stream.Write(byteArray, 0, byteArray.Length);
							byteArray = PdfConverter.Int16ToBytes((short)(int)generations[objNo]);
							stream.Write(byteArray, 0, byteArray.Length);
						}
					}
					break;
			}

			// The trailer dictionary becomes the stream's dictionary, so this one object also acts
			// as the trailer.
			crossRefStream.StreamDict = trailerDict;
			crossRefStream.Compress();
			// The current position is passed in so the writer can point startxref at this object.
			bytesWritten = bytesWritten + writer.WriteObjectAndStartXref(crossRefStream, bytesWritten);
		}

		/// <summary>
		/// Each key in pool is an object number in originDoc. The object is loaded, given its new
		/// number from GetNewObjNo, and has its references rewritten by UpdateIndirectRefs. Its
		/// offset is then recorded and the object is written.
		/// </summary>
		private void Write(CstPDFDoc originDoc, Hashtable pool)
		{
			if (pool == null || originDoc.reader == null) return;

			foreach (DictionaryEntry e in pool)
			{
				int oNo = (int)e.Key;
				// writtenObjs is shared with the writer in Finalise, so an object already present
				// there is skipped. An object reachable from several pools is written only once.
				if (writtenObjs[GetNewObjNo(originDoc, oNo)] != null) continue;

				PDFObject pdfObj = originDoc.reader.LoadObject((int) e.Key);

				pdfObj.ObjectNumber = GetNewObjNo(originDoc, (int)e.Key);
				UpdateIndirectRefs(originDoc, pdfObj, false);
				AddToCrossRefTable(bytesWritten,pdfObj.ObjectNumber);
				bytesWritten = bytesWritten + writer.WriteObject(pdfObj);
			}
		}

		/// <summary>
		/// unknownObjPool maps each source document to its pool of objects; writingUnknownObjs
		/// stays true only while those pools are written.
		/// </summary>
		private void WriteUnknownObjPool()
		{
			if (unknownObjPool == null) return;
			
			writingUnknownObjs = true;
			foreach (DictionaryEntry e in unknownObjPool)
			{
				Write((CstPDFDoc)e.Key, (Hashtable)e.Value);
			}
			writingUnknownObjs = false;
		}

		private void WriteFonts()
		{
			// Fonts are written only when both a font table and a page tree exist; each font
			// writes its own objects through this document.
			if (fontTable != null)

				if (pageTree != null)
				{
					foreach (PDFFontBase f in fontTable.Values)
					{
						f.WriteObjects((PDFDocument)this);
					}
				}

		}

		internal void WriteBookmarks()
		{
			if (bookmarkTree == null) return;

			// Up to v14 the outline is written directly; later versions pass outlineStream to the
			// bookmark tree.
			if (version <= PDFVersion.V1_4)
				bookmarkTree.Write();
			else                                                                                                   
				bookmarkTree.Write(outlineStream);                         
		}

		/// <summary>
		/// Writes all the images of the document to the output
		/// </summary>
		internal void WriteImages()
		{
			if (imageList == null) return;
			
			for (int i=0;i<imageList.Count;i++)
			{
				PDFImage x = (PDFImage)imageList[i];
				// The image's offset is recorded under its stream's object number before writing,
				// then advanced by the returned length.
				AddToCrossRefTable(bytesWritten,x.ImageStream.ObjectNumber);
				bytesWritten = bytesWritten + x.Write(writer);
			}
		
		}

		/// <summary>
		/// Numbering restarts at 1 because object 0 is the free-list head. docObjMaps gets a fresh,
		/// empty map for this document, so the document can be saved again.
		/// </summary>
		internal void ResetInternal()
		{
			this.objectRun = 1;
			this.bytesWritten = 0;
			this.docObjMaps = new Hashtable();
			this.docObjMaps.Add(this, new Hashtable());

			this.transparentObjs = null; 
			this.imageList = null; 

			if (this.bookmarkTree != null)
			{
				this.bookmarkTree.position = 0;
				this.bookmarkTree.bytesWritten = 0;
			}
		}

		internal void WritePages()
		{
			pageTree.WriteTo(writer);
		}

		private void Finalise(Stream outStream)
		{
			// Counters and maps are reset first, so numbers and offsets from an earlier save don't
			// leak into this one.
			ResetInternal();

			PDFDocument doc = this as PDFDocument;
			if (pageTree == null)
				pageTree = new PageTree(doc);

			// A document without pages still gets one empty page, so the page tree always has a
			// node.
			if (pageTree.Node == null)
				pageTree.AddNode(new PDFPage());

			// Object numbers are assigned before the catalog, fonts and trailer are built, because
			// those parts reference them.
			pageTree.AssignObjectNumbers();

			SetDocObjMaps();

			SetBookmarks();

			SetCatalog();
			SetFonts();
			SetFieldsDict();

			docInfo.Encode();

			// SetTrailerDict() should be called after all the necessary 
			// keys have been added to the document catalog or 
			// the relevant trailer data returned by all the external 
			// objects that have been pointed to in the Doc Catalog
			this.docInfo.dict.ObjectNumber = objectRun++;
			SetTrailerDict();

			// The writer is created only after every dictionary has been built; writtenObjs is
			// shared with it so the copy step can detect objects already written.
			this.writer = new PdfWriter(outStream);
			this.writtenObjs = new Hashtable();
			this.writer.WrittenObjects = this.writtenObjs;

			SetEncrypt();

			// Only versions above v14 use a cross-reference stream and object streams, so their
			// maps exist only then.
			if (version > PDFVersion.V1_4)
				crossRefStream = new XRefStream();

			if (version > PDFVersion.V1_4)
			{
				objStreamId = new Hashtable();
				objStreamPos = new Hashtable();
			}

			// prepare cross refernce table
			offsetArray = new ArrayList();
			entryUsageArray = new ArrayList();
			generations = new ArrayList();
			SetCrossRefTable();

			// Create the enclosing PDF file
			this.bytesWritten = (this.writer.WriteHeader(version));

			// Make Catalog the first Object in the file
			this.AddToCrossRefTable(this.bytesWritten, catalog.ObjectNumber);
			this.bytesWritten = bytesWritten + this.writer.WriteObject(this.catalog);

			// Write all the fonts
			WriteFonts();

			// The encryption dictionary itself must be readable without the key, so encryption is
			// switched off just for this object.
			if (encryptDict != null) 
			{
				writer.IsEncrypted = false;
				AddToCrossRefTable(bytesWritten,encryptDict.ObjectNumber);
				this.bytesWritten = bytesWritten + writer.WriteObject(this.encryptDict);
				writer.IsEncrypted = true;
			}

			// Write the DocInfo dictionary
			AddToCrossRefTable(bytesWritten,docInfo.dict.ObjectNumber);
			this.bytesWritten = bytesWritten + writer.WriteObject(this.docInfo.dict);

			WritePages();

			// Write all images
			WriteImages();

			// Write the bookmarks
			WriteBookmarks();

			if (version > PDFVersion.V1_4)
				WriteObjectStreams();

			WriteUnknownObjPool();

			// Cross-reference data is written unencrypted.
			writer.IsEncrypted = false;
			// Stores objectRun, one past the highest object number used so far, as an integer
			// under this trailer key.
			crossReferenceTable.Trailer.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("mioepjffnkmffjdg", 1110724153)))] = new PDFInteger(objectRun);

			// The cross-reference stream takes the next free object number.
			if (version > PDFVersion.V1_4)
				crossRefStream.ObjectNumber = objectRun++;

			if (version <= PDFVersion.V1_4)
			{
				writer.WriteXref(this.crossReferenceTable, this.bytesWritten);
			}
			else
			{
				// With 10 entries in offsetArray (objects 0 to 9) and objectRun at 11, objectRun
				// drops to 10, so the stream writes entries 1 to 9. In the other branch it is set
				// to the entry count directly.
				if (offsetArray.Count + 1 == objectRun)
				{
					objectRun--;

				}
				else
					objectRun = offsetArray.Count;

				// create cross reference stream
				WriteCrossReferenceStream();
			}

			// Encryption is turned back on for any later use of the writer.
			writer.IsEncrypted = true;
		}

	}
}
