/*
 * Gets a page ready to be written into the document. It wraps text into a rectangle, compresses
 * content streams and records them in the document's cross-reference data, and merges the page's
 * fonts into the document font table. It also gives repeated images one shared object number and
 * copies inherited dictionary entries down from parent nodes. Sizes are converted to points with
 * PdfConverter. Fonts, images and object numbers live on the PDFDocument passed in, so each page's
 * calls build on what earlier pages left there.
 */
using System;
using System.Collections;
using System.Drawing;
using System.IO;
using System.Text;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Specifies a Page node in a PDF document with Content streams.
	/// </summary>
	public abstract partial class CstPDFPage: PDFNode
	{
		/// <summary>
		/// Fills linesArray with lines that fit the rectangle, measuring one character at a time.
		/// The first line starts at fontHorizontalTabSpace, used unconverted, and later lines start
		/// at zero. The method stops early if a single character is wider than the rectangle or if
		/// the next line would exceed its height; any text left over is dropped.
		/// </summary>
		internal static void WrapTextInto(string textString, 
			ref ArrayList linesArray, RectangleF rectangle, float fontHorizontalTabSpace, PDFFont fontName, 
			PDFMeasurementUnit unit)
		{
			string lineString;

			double lineWidth = fontHorizontalTabSpace;
			double lineHeight = 0;

			int lastBreakPosition = -1;
			int textStringLength = textString.Length;
			int i = 0;

			float measuredWidth;

			StringBuilder myStringBuilder = new StringBuilder();

			for ( ; i < textStringLength; i++)
			{
				measuredWidth = fontName.TextWidth(textString[i].ToString());

				if (measuredWidth > PdfConverter.ConvertToPoints(unit, rectangle.Width))
					return;

				// The break position is the builder length before the space is appended, so it
				// marks the index where the space will sit.
				if (textString[i] == ' ' || textString[i] == '\t')
					lastBreakPosition = myStringBuilder.Length;

				if (lineWidth + measuredWidth > PdfConverter.ConvertToPoints(unit, rectangle.Width))
				{
					if (lineHeight + fontName.sizeInPoints > PdfConverter.ConvertToPoints(unit, rectangle.Height))
						return;

					lineHeight += fontName.sizeInPoints;

					// Backtracking moves i back so that the loop's i++ lands just past the break.
					// For example, with text "ab cde" the builder holds "ab cd" when 'e' at i = 5
					// overflows. The line "ab" is emitted, i becomes 5 - 3 = 2, and after i++ it
					// is 3 ('c'), so the space is dropped.
					if (lastBreakPosition != -1)
					{
						lineString = myStringBuilder.ToString(0, lastBreakPosition);
						linesArray.Add(lineString);

						i -= myStringBuilder.Length - lineString.Length;
					}

					else
					{
						// With no space to break at, the whole builder becomes the line. i--
						// together with the loop's i++ measures the overflowing character again at
						// the start of the next line.
						linesArray.Add(myStringBuilder.ToString());
						i--;
					}

					lineWidth = 0;
					lastBreakPosition = -1;
					myStringBuilder = new StringBuilder();
				}

				else
				{
					myStringBuilder.Append(textString[i]);
					lineWidth += measuredWidth;
				}
			}

			// The final partial line is added only if one more line height still fits.
			if (lineHeight + fontName.sizeInPoints <= PdfConverter.ConvertToPoints(unit, rectangle.Height))
				linesArray.Add(myStringBuilder.ToString());
		}

		/// <summary>
		/// Wraps text the same way as WrapTextInto but keeps no lines. Here the starting indent is
		/// converted to points. The height is checked before each character; once it is exceeded,
		/// the untouched rest of textString is returned from index i. A character wider than the
		/// rectangle throws a PDFException.
		/// </summary>
		internal string WrapText(string textString, RectangleF rectangle, float fontHorizontalTabSpace, PDFFont fontName, 
			PDFMeasurementUnit unit)
		{
			string lineString;

			double lineWidth = PdfConverter.ConvertToPoints(unit, fontHorizontalTabSpace);
			double lineHeight = 0;

			int lastBreakPosition = -1;

			int textStringLength = textString.Length;
			int i = 0;

			float measuredWidth;

			StringBuilder myStringBuilder = new StringBuilder();

			for (; i < textStringLength; i++)
			{
				if (lineHeight + fontName.sizeInPoints > PdfConverter.ConvertToPoints(unit, rectangle.Height))
					return textString.Substring(i);

				measuredWidth = fontName.TextWidth(textString[i].ToString());
				if (measuredWidth > PdfConverter.ConvertToPoints(unit, rectangle.Width))
					throw new PDFException(PdfConstants.ResourceStore.GetString(StringDecoder.StringDecryptor.Decrypt("", 1987036753)));

				if (textString[i] == ' ' || textString[i] == '\t')
					lastBreakPosition = myStringBuilder.Length;

				if (lineWidth + measuredWidth > PdfConverter.ConvertToPoints(unit, rectangle.Width))
				{
					lineHeight += fontName.sizeInPoints;

					if (lastBreakPosition != -1)
					{
						lineString = myStringBuilder.ToString(0, lastBreakPosition);
						var diff = myStringBuilder.Length - lineString.Length;
						i -= diff;
					}

					else
						i--;

					lineWidth = 0;
					lastBreakPosition = -1;
					myStringBuilder = new StringBuilder();
				}

				else
				{
					myStringBuilder.Append(textString[i]);
					lineWidth += measuredWidth;
				}
			}

			// After the loop ends, the result is empty when the last partial line fits in the
			// height; otherwise the text of that line is returned.
			if (lineHeight + fontName.sizeInPoints <= PdfConverter.ConvertToPoints(unit, rectangle.Height))
				return "";

			return myStringBuilder.ToString();
		}

		#region Private Methods

		/// <summary>
		/// Empty in this class; as a virtual method it lets subclasses add per-page work before
		/// writing.
		/// </summary>
		internal virtual void PrepareForWrite()
		{
		}

		/// <param name="cur">Current PDF document.</param>
		/// <param name="annotations">List of resources to register.</param>
		internal virtual void RegisterResources(PDFDocument cur, ArrayList annotations)
		{
		}

		/// <summary>
		/// Writes a content stream, optionally wrapped by a prefix, in compressed form.
		/// </summary>
		/// <param name="cur">Current PDF document.</param>
		/// <param name="prefix">Text written before the stream content.</param>
		/// <param name="stream">Stream to write.</param>
		internal void WriteCompressedStream(PDFDocument cur, string prefix, PDFStream stream)
		{
			// With a prefix, the content is copied into a new stream that keeps the same object
			// number. The prefix goes before the content and a two-byte suffix after it, so the
			// original stream is left unchanged.
			if (prefix != string.Empty)
			{
				byte[] content = new byte[stream.Stream.Length];
				stream.Stream.Position = 0;
				stream.Stream.Read(content, 0, content.Length);
				stream.Stream.Position = 0;

				int objectNumber = stream.ObjectNumber;
				stream = new PDFStream();
				stream.ObjectNumber = objectNumber;
				stream.Stream.Write(PdfConverter.StringToBytes(prefix), 0, prefix.Length);
				stream.Stream.Write(content, 0, content.Length);
				stream.Stream.Write(PdfConverter.StringToBytes(string.Concat(' ', StringDecoder.StringDecryptor.Decrypt("", 705226299))), 0, 2);
			}

			// The bytes are copied to a buffer, and the stream is then emptied so the compressor
			// can write the compressed data back into it.
			MemoryStream buffer = new MemoryStream();
			byte[] data = new byte[stream.Stream.Length];
			stream.Stream.Position = 0;
			stream.Stream.Read(data, 0, data.Length);
			buffer.Write(data, 0, data.Length);
			stream.Stream.Position = 0;

			buffer.Position = 0;
			stream.Stream.SetLength(0);
			PdfStreamCompressor.CompressStream(buffer, stream.Stream, PDFCompressionLevel.Best);
			stream.StreamDict.dict[new PDFName(StringDecoder.StringDecryptor.Decrypt("", 1965559885))] =
				new PDFName(StringDecoder.StringDecryptor.Decrypt("", 492606398));
			buffer.Flush();
			buffer.Close();

			// The cross-reference offset is recorded before WriteObject advances bytesWritten, so
			// the offset points at the start of this object.
			cur.AddToCrossRefTable(cur.bytesWritten, stream.ObjectNumber);
			cur.generations.Add(stream.GenerationNumber);
			cur.bytesWritten += cur.writer.WriteObject(stream);
		}

		private static void CopyFontWidths(PDFTrueTypeFont to, PDFTrueTypeFont from)
		{
			to.fontUtil.CopyWidthsFrom(from);
		}

		/// <summary>
		/// Updates the detail of fonts.
		/// </summary>
		/// <param name="cur">Current PDF document.</param>
		internal void SyncFontWidths(PDFDocument cur)
		{	
			// Merges this page's fonts into cur.fontTable. A font not yet in the table is added as
			// it is. For a font already there, the embedding type of the stored font decides which
			// copy keeps the widths and which font object the table keeps.
			if (GroupDictionary == null)
				return;
                       
			Hashtable dict = GroupDictionary.GetTable(), target = cur.fontTable;
			PDFFontBase key = null;

			IDictionaryEnumerator de = dict.GetEnumerator();
			while (de.MoveNext())
			{
				PDFObject fontName = (PDFObject)de.Key;
				PDFFontBase tmpVal = (PDFFontBase)de.Value;
				PDFTrueTypeFont curFont = tmpVal as PDFTrueTypeFont;
				if (target != null)
					key = (PDFFontBase)target[fontName];

				if (key == null)
				{
					if (cur.fontTable == null)
						cur.fontTable = new Hashtable(); 
					cur.fontTable.Add(fontName, tmpVal); 
					continue;
				}

				// Stored fonts whose dictionary lacks a particular name value are left untouched.
				if (!key.FontDict.dict.ContainsValue(new PDFName(StringDecoder.StringDecryptor.Decrypt("", 333563466))))
					continue;

				switch(((PDFTrueTypeFont)key).embedType)
				{
					// A stored font with no embedding is replaced by an embedding page font, after
					// that page font receives the stored widths. If both have no embedding, the
					// page font just receives the stored widths.
					case PDFFontEmbedType.None: 
						if (curFont.embedType == PDFFontEmbedType.None)
						{
							CopyFontWidths(curFont, (PDFTrueTypeFont)cur.fontTable[fontName]);
						}
						else
						{
							CopyFontWidths((PDFTrueTypeFont)cur.fontTable[fontName],
								curFont);
							cur.fontTable[fontName] = tmpVal;
						}
						continue;
					// A fully embedded page font replaces a stored subset, and it receives the
					// widths of the stored font it replaces.
					case PDFFontEmbedType.Subset:
						if (curFont.embedType != PDFFontEmbedType.Full)
						{
							CopyFontWidths(curFont,
								(PDFTrueTypeFont)cur.fontTable[fontName]);
						}
						else
						{
							cur.fontTable[fontName] = tmpVal;
							CopyFontWidths(curFont,
								(PDFTrueTypeFont)key);
						}
						continue;
					default:
						CopyFontWidths(curFont, (PDFTrueTypeFont)cur.fontTable[fontName]);
						continue;
				}
			}
		}

		/// <summary>
		/// Handles image uniqueness.
		/// </summary>
		/// <remarks>
		/// Image uniqueness in PDF documents is achieved by comparison of images by their dimensions
		/// and contents.
		/// </remarks>
		/// <param name="cur">The current PDFDocument</param>
		internal void AssignImageObjectNumbers(PDFDocument cur)
		{			
			// Gives equal images one shared object number. Only images already in cur.imageList
			// when the call starts are compared, because count is read before the loop. Each image
			// that finds no match gets the next value of cur.objectRun and is appended to the
			// list.
			if(cur.imageList == null)
				cur.imageList = new ArrayList();

			var count = cur.imageList.Count;

			if (AnnotationRefs == null)
				return;

			bool nameMatchFound = false;
			//update the result array list with unique image objects
			for(int i = 0; i < AnnotationRefs.Count ; i++)
			{
				PDFImage image = (PDFImage)AnnotationRefs[i];
				
				for(int j = 0; j < count ; j++)
				{
					PDFImage imageRef = (PDFImage)cur.imageList[j];

					//if the images are the same, update the unique image 
					//object with the existing image object's object number
					//and dont add it to the unique image collection
					if (CstPDFPage.IsSameImage(image,imageRef))
					{
						nameMatchFound = true;
						image.ImageStream.ObjectNumber = imageRef.ImageStream.ObjectNumber;
						break;
					}
				}
				if(nameMatchFound == true)
				{
					nameMatchFound = false;
					continue;
				}
				else
				{
					image.ImageStream.ObjectNumber = cur.objectRun++;
					cur.imageList.Add(image);
				}
			}
		}

		/// <summary>
		/// Walks up the Parent chain and returns the value from the nearest node that has the key,
		/// or null if none has it.
		/// </summary>
		private PDFObject FindInheritedValue(PDFNode node, PDFName key)
		{
			PDFObject value = null;
			if (node != null)
			{
				value = node.ObjectDictionary.GetValue(key);
				if (value == null)
					value = FindInheritedValue(node.Parent, key);
			}
			return value;
		}

		/// <summary>
		/// Entries already in this page's dictionary win; only missing inherited keys are filled in
		/// from ancestors.
		/// </summary>
		private void CopyInheritedAttributes()
		{
			Hashtable dict = ObjectDictionary.dict;
			int count = inheritedKeys.Count;

			for (int i = 0; i < count; i++)
			{
				PDFName key = (PDFName)inheritedKeys[i];
				if (dict.ContainsKey(key))
					continue;

				PDFObject value = FindInheritedValue(Parent, key);
				if (value != null)
					dict[key] = value;
			}
		}
		#endregion

		#region Static Methods

		/// <summary>
		/// Counts runs of characters other than space, newline and tab. For example, "a b\nc" gives
		/// 3.
		/// </summary>
		internal static int CountLines(string curBuffer)
		{
			char c;
			int num = 0;
			bool inWord = false;
			int length = curBuffer.Length;

			for (int i = 0; i <= length - 1; i++)
			{
				c = curBuffer[i];
				if (c == ' ' || c == '\n' || c == '\t')
				{
					inWord = false;
				}
				else if (!inWord)
				{
					inWord = true;
					num++;
				}
			}

			return num;
		}

		/// <summary>
		/// Width and height are compared first, and Equals is called only when both match.
		/// </summary>
		internal static bool IsSameImage(PDFImage first, PDFImage second)
		{
			if (first.Width != second.Width)
				return false;
			if (first.Height != second.Height)
				return false;
			return first.Equals(second);
		}

		/// <summary>
		/// Returns four zeros when the array has fewer than four items; items that are not
		/// IMeasurable leave their slot at zero.
		/// </summary>
		private static float[] ReadFourNumbers(PDFArray array)
		{
			float[] values = new float[4];
			ArrayList items = array.GetItems();

			if (items.Count >= 4)
			{
				for (int i = 0; i < 4; i++)
				{
					PDFObject item = (PDFObject)items[i];
					IMeasurable number = item as IMeasurable;
					if (number != null)
						values[i] = number.Measure();
				}
			}

			return values;
		}
		#endregion
	}

}
