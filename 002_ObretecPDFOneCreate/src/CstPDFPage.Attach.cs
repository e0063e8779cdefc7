/*
 * Writes one page and the objects it needs into the output PDF, recording each object's byte
 * offset in the cross-reference table just before writing it. Content goes out first: an opening
 * stream, the page's copied page objects, and a closing stream, all listed in ContentRefs. Next
 * the resource dictionary is filled from the source NameTable, images and fonts, and written. Then
 * come the page's own content stream with an optional rotation prefix, and the objects of its
 * transparency groups. The page dictionary is written last, under the ObjectNumber values that
 * OnAttach assigns from objectRun for the resource dictionary and content stream.
 */
using System.Collections;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Text;

namespace Obretec.PDFOneCreate
{
    public abstract partial class CstPDFPage : PDFNode
	{
		internal override void AttachToDocument(PDFDocument outputPDFDoc)
		{
			// A page flagged NeedsRewrite writes nothing at all and leaves ContentRefs and
			// TransparencyList as they were.
			if (NeedsRewrite)
				return;

			if (Document == null)
				Document = outputPDFDoc;

			// Both lists are rebuilt on every call, so references from an earlier write do not
			// carry over into this page dictionary.
			ContentRefs = new ArrayList();
			TransparencyList = new ArrayList();

			// write the page objects between an opening and a closing content stream
			if (PageObjects != null)
			{
				// The offset is recorded in the cross-reference table before WriteObject runs, so
				// it points at the object's first byte; bytesWritten then advances by the count
				// WriteObject returns. Every object below follows this same three-step order.
				PDFStream startStream = CreateTextStream(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1163491753)));
				startStream.ObjectNumber = outputPDFDoc.GetNewObjNo(outputPDFDoc, 0);
				outputPDFDoc.AddToCrossRefTable(outputPDFDoc.bytesWritten, startStream.ObjectNumber);
				outputPDFDoc.bytesWritten += outputPDFDoc.writer.WriteObject(startStream);
				// The extra streams have no source object, so their entries carry 0 as the
				// original number.
				ContentRefs.Add(new XRefEntry(startStream.ObjectNumber, 0, 0));

				for (int i = 0; i < PageObjects.Count; i++)
				{
					// The original number is read from the unresolved entry, because GetNewObjNo
					// maps source numbers to output numbers per source document.
					int objNo = ((PDFObject)PageObjects[i]).OriginalObjNo;
					PDFObject pageObj = (PDFObject)PageObjects[i];
					if (Document.reader != null)
						pageObj = Document.reader.ResolveObject(pageObj);

					pageObj.ObjectNumber = outputPDFDoc.GetNewObjNo(Document, objNo);
					outputPDFDoc.AddToCrossRefTable(outputPDFDoc.bytesWritten, pageObj.ObjectNumber);
					// Runs before WriteObject, so whatever it changes in pageObj is part of the
					// written bytes.
					outputPDFDoc.UpdateIndirectRefs((CstPDFDoc)Document, pageObj, false);
					outputPDFDoc.bytesWritten += outputPDFDoc.writer.WriteObject(pageObj);
					// ContentRefs order is the order of the content: opening stream, page objects
					// as listed, closing stream, then the page's own ContentStream if it has data.
					ContentRefs.Add(new XRefEntry(pageObj.ObjectNumber, 0, pageObj.OriginalObjNo));
				}

				PDFStream endStream = CreateTextStream(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1581175435)));
				endStream.ObjectNumber = outputPDFDoc.GetNewObjNo(outputPDFDoc, 0);
				outputPDFDoc.AddToCrossRefTable(outputPDFDoc.bytesWritten, endStream.ObjectNumber);
				outputPDFDoc.bytesWritten += outputPDFDoc.writer.WriteObject(endStream);
				ContentRefs.Add(new XRefEntry(endStream.ObjectNumber, 0, 0));
			}

			// With modification disallowed by the output security settings, a page that has its
			// own drawn content fails here, before any resources are written.
			if (!outputPDFDoc.security.allowModifyDoc && ContentStream.Stream.Length > 0L)
				throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2057998221))));

			OnDocumentAttached(outputPDFDoc);

			if (ContentStream.Stream.Length > 0L)
				ContentRefs.Add(new XRefEntry(ContentStream.ObjectNumber, 0, ContentStream.OriginalObjNo));
			Dictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 844715634)))] = new PDFArray(ContentRefs);

			if (Rotation != 0)
				Dictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 531442984)))] = new PDFInteger(Rotation);

			// copy the named resources of the page into the resource dictionary
			if (NameTable != null)
			{
				// Each resource block resolves the source entry and clones it, so updating
				// references for the output leaves the reader's object untouched. Only
				// dictionaries get their references updated, but any resolved value is stored.
				if (NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1700085687)))] != null)
				{
					PDFObject resource = (PDFObject)NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 622686804)))];
					resource = Document.reader.ResolveObject(resource).Clone();
					if (resource is PDFDictionary)
						outputPDFDoc.UpdateIndirectRefs((CstPDFDoc)Document, resource, true);
					ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1124278534)))] = resource;
				}

				if (NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1769615596)))] != null)
				{
					PDFObject resource = (PDFObject)NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1429134379)))];
					resource = Document.reader.ResolveObject(resource).Clone();
					if (resource is PDFDictionary)
						outputPDFDoc.UpdateIndirectRefs((CstPDFDoc)Document, resource, true);
					ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1208137392)))] = resource;
				}

				if (NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 977502125)))] != null)
				{
					PDFObject resource = (PDFObject)NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1947478524)))];
					resource = Document.reader.ResolveObject(resource).Clone();
					if (resource is PDFDictionary)
						outputPDFDoc.UpdateIndirectRefs((CstPDFDoc)Document, resource, true);
					ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 951459086)))] = resource;
				}

				if (NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1762085686)))] != null)
				{
					PDFObject resource = (PDFObject)NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 142564321)))];
					resource = Document.reader.ResolveObject(resource).Clone();
					if (resource is PDFDictionary)
						outputPDFDoc.UpdateIndirectRefs((CstPDFDoc)Document, resource, true);
					ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1149416279)))] = resource;
				}

				if (NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1490639320)))] != null)
				{
					PDFObject resource = (PDFObject)NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1419452829)))];
					resource = Document.reader.ResolveObject(resource).Clone();
					if (resource is PDFDictionary)
						outputPDFDoc.UpdateIndirectRefs((CstPDFDoc)Document, resource, true);
					ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1345930730)))] = resource;
				}

				if (NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1380318059)))] != null)
				{
					PDFObject resource = (PDFObject)NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 23395075)))];
					resource = Document.reader.ResolveObject(resource).Clone();
					if (resource is PDFDictionary)
						outputPDFDoc.UpdateIndirectRefs((CstPDFDoc)Document, resource, true);
					ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1416436863)))] = resource;
				}

				// This entry is merged rather than replaced: items not already present are
				// appended to an existing array, so existing [a, b] with new [b, c] becomes [a, b,
				// c]. A resolved value that is not an array is ignored.
				if (NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 360004855)))] != null)
				{
					PDFObject resource = (PDFObject)NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 30794842)))];
					resource = Document.reader.ResolveObject(resource).Clone();
					PDFArray resourceArray = resource as PDFArray;
					if (resourceArray != null)
					{
						ArrayList newItems = resourceArray.Items;
						if (ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1952121052)))] != null)
						{
							ArrayList existingItems = ((PDFArray)ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 684741001)))]).Items;
							for (int i = 0; i < newItems.Count; i++)
							{
								if (!existingItems.Contains(newItems[i]))
									existingItems.Add(newItems[i]);
							}
						}
						else
						{
							ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 192789061)))] = resource;
						}
					}
				}

				if (NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 796164497)))] != null)
				{
					PDFObject resource = (PDFObject)NameTable[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 837405601)))];
					resource = Document.reader.ResolveObject(resource).Clone();
					if (resource is PDFDictionary)
						outputPDFDoc.UpdateIndirectRefs((CstPDFDoc)Document, resource, true);
					ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 522170769)))] = resource;
				}
			}

			// The page dictionary refers to the resource dictionary by number, which is why the
			// resource dictionary is written separately further down.
			Dictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1517816811)))] = new XRefEntry(ResourceDictionary.ObjectNumber, 0, ResourceDictionary.OriginalObjNo);
			// The virtual call sets TransparencyList afresh; the base version gives an empty list,
			// which the groups below then extend.
			InitTransparencyList(outputPDFDoc);

			if (TransparencyGroups != null)
			{
				if (TransparencyList == null)
					TransparencyList = new ArrayList();

				foreach (object group in TransparencyGroups)
				{
					ArrayList groupList = group as ArrayList;
					if (groupList == null)
						continue;

					// The first item of each group list is taken as that group's source object
					// number and mapped to its output number.
					int groupObjNo = (int)groupList[0];
					TransparencyList.Add(new XRefEntry(outputPDFDoc.GetNewObjNo(Document, groupObjNo), 0, groupObjNo));
				}
			}

			if (TransparencyList != null)
				Dictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1130447343)))] = new PDFArray(TransparencyList);
			else
				Dictionary.dict.Remove(new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1396734939))));

			// add the images of the page
			if (AnnotationRefs != null)
			{
				// An existing entry must be a PDFDictionary; otherwise a new empty one is stored
				// and read back, so images are added to whatever dictionary ends up in
				// ResourceDictionary.
				PDFObject imageResources = (PDFObject)ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1476598292)))];
				Hashtable imageDict;
				if (imageResources != null)
				{
					imageDict = ((PDFDictionary)imageResources).dict;
				}
				else
				{
					ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 384384450)))] = new PDFDictionary(new Hashtable());
					imageDict = ((PDFDictionary)ResourceDictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2076522179)))]).dict;
				}

				for (int i = 0; i < AnnotationRefs.Count; i++)
				{
					PDFImage image = (PDFImage)AnnotationRefs[i];
					// Images are keyed by ResourceName, so two images with the same name leave
					// only the last one's reference.
					imageDict[new PDFName(image.ResourceName)] = new XRefEntry(image.ImageStream.ObjectNumber, 0, image.ImageStream.OriginalObjNo);
				}
			}

			// add the fonts of the page
			if (GroupDictionary != null)
			{
				PDFName fontName = new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2095521974)));
				PDFObject fontResources = (PDFObject)ResourceDictionary.dict[fontName];
				// A reference is replaced by the object fetched through the reader, so the cast
				// below works on a dictionary rather than an XRefEntry.
				if (fontResources == null)
					ResourceDictionary.dict[fontName] = new PDFDictionary(new Hashtable());
				else if (fontResources is XRefEntry)
					ResourceDictionary.dict[fontName] = Document.reader.GetObject(fontResources.OriginalObjNo);

				Hashtable fontDict = ((PDFDictionary)ResourceDictionary.dict[fontName]).dict;
				IDictionaryEnumerator fontEnum = GroupDictionary.dict.GetEnumerator();
				while (fontEnum.MoveNext())
				{
					// The same key is looked up in the output document's fontTable, so every key
					// in GroupDictionary needs a font there.
					PDFFontBase font = (PDFFontBase)outputPDFDoc.fontTable[fontEnum.Key];
					fontDict[fontEnum.Key] = new XRefEntry(font.FontDict.ObjectNumber, 0, font.FontDict.OriginalObjNo);
				}
			}

			Dictionary.dict[new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 329546425)))] = new XRefEntry(Parent.Dictionary.ObjectNumber, 0, Parent.Dictionary.OriginalObjNo);

			// The dictionary's GenerationNumber is added to generations alongside each
			// cross-reference entry.
			outputPDFDoc.AddToCrossRefTable(outputPDFDoc.bytesWritten, ResourceDictionary.ObjectNumber);
			outputPDFDoc.generations.Add(Dictionary.GenerationNumber);
			outputPDFDoc.bytesWritten += outputPDFDoc.writer.WriteObject(ResourceDictionary);

			// rotate the page content around the page center
			StringBuilder content_stream_str = new StringBuilder();
			if (Rotation != 0)
			{
				// The angle is reduced to one turn first: 450 becomes 90.
				int pdfPageRotation = Rotation % 360;
				Matrix rotationMatrix = new Matrix(1f, 0f, 0f, 1f, 0f, 0f);

				// Traced cases: 270 takes the first branch, 180 the second, and 90 the third, each
				// rotating about a point built from half the page size plus the offsets.
				if (pdfPageRotation % 270 == 0)
					rotationMatrix.RotateAt((float)pdfPageRotation, new PointF(PageWidth / 2f + OffsetX, PageWidth / 2f + OffsetY));
				else if (pdfPageRotation % 180 == 0)
					rotationMatrix.RotateAt((float)pdfPageRotation, new PointF(PageWidth / 2f + OffsetX, PageHeight / 2f + OffsetY));
				else
					rotationMatrix.RotateAt((float)pdfPageRotation, new PointF(PageHeight / 2f + OffsetX, PageHeight / 2f + OffsetY));

				// The prefix holds a decoded token, the six matrix elements formatted with the
				// invariant culture so the decimal separator never depends on locale, and a
				// closing decoded token.
				content_stream_str.Append(string.Concat(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1843415975)), ' '));
				for (int i = 0; i < 6; i++)
					content_stream_str.Append(string.Concat(rotationMatrix.Elements[i].ToString(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2139049206)), CultureInfo.InvariantCulture), ' '));
				content_stream_str.Append(string.Concat(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1034617035)), ' '));
			}

			// With an empty content stream the rotation prefix is built but never written.
			if (ContentStream.Stream.Length > 0L)
				WriteCompressedStream(outputPDFDoc, content_stream_str.ToString(), ContentStream);

			// write the objects shared by the transparency groups
			if (TransparencyGroups != null)
			{
				PDFName destName = new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1861961312)));
				// Used as a set: object numbers shared by several groups are collected once, and
				// the stored value 0 is never read.
				Hashtable objNumbers = new Hashtable();

				if (outputPDFDoc.unknownObjPool != null)
				{
					// The pool is keyed by source document. Collected numbers are removed from
					// this document's set.
					Hashtable unknownObjs = (Hashtable)outputPDFDoc.unknownObjPool[Document];
					if (unknownObjs != null)
					{
						for (int i = 0; i < TransparencyGroups.Count; i++)
						{
							ArrayList groupList = (ArrayList)TransparencyGroups[i];
							int count = groupList.Count;
							for (int j = 0; j < count; j++)
							{
								objNumbers[groupList[j]] = 0;
								unknownObjs.Remove(groupList[j]);
							}
						}
					}
				}
				else
				{
					for (int i = 0; i < TransparencyGroups.Count; i++)
					{
						ArrayList groupList = (ArrayList)TransparencyGroups[i];
						int count = groupList.Count;
						for (int j = 0; j < count; j++)
							objNumbers[groupList[j]] = 0;
					}
				}

				// Hashtable order is unspecified, so these objects are written in no fixed order;
				// each still has its own offset recorded before it is written.
				IDictionaryEnumerator objEnum = objNumbers.GetEnumerator();
				while (objEnum.MoveNext())
				{
					PDFObject obj = Document.reader.GetObject((int)objEnum.Key);
					PDFDictionary objDict = obj as PDFDictionary;

					// The entry is expanded in place only when it is a direct value and the page's
					// document is the output document itself.
					if (objDict != null &&
						objDict.dict[destName] != null &&
						!(objDict.dict[destName] is XRefEntry) &&
						Document == outputPDFDoc)
					{
						ArrayList destItems = outputPDFDoc.GetDestArray((PDFObject)objDict.dict[destName]).Items;
						objDict.dict[destName] = new PDFArray(destItems);
					}

					obj.ObjectNumber = outputPDFDoc.GetNewObjNo(Document, obj.OriginalObjNo);
					outputPDFDoc.AddToCrossRefTable(outputPDFDoc.bytesWritten, obj.ObjectNumber);

					// When copying from another document, two entries are dropped from the
					// dictionary before it is written.
					if (objDict != null && Document != outputPDFDoc)
					{
						objDict.dict.Remove(new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 417347518))));
						objDict.dict.Remove(new PDFName(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1182078774))));
					}

					outputPDFDoc.UpdateIndirectRefs((CstPDFDoc)Document, obj, false);
					outputPDFDoc.bytesWritten += outputPDFDoc.writer.WriteObject(obj);
				}
			}

			// write the page dictionary
			outputPDFDoc.AddToCrossRefTable(outputPDFDoc.bytesWritten, Dictionary.ObjectNumber);
			// The page dictionary is written after everything it references has been numbered and
			// written.
			outputPDFDoc.generations.Add(Dictionary.GenerationNumber);
			outputPDFDoc.bytesWritten += outputPDFDoc.writer.WriteObject(Dictionary);
		}
	}
}
