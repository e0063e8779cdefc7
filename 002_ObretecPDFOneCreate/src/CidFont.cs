/*
 * Tracks which glyphs of a TrueType font some text uses and turns that record into PDF font
 * objects. UpdateGlyphList maps each character through the font's cmap, stores one entry per glyph
 * code in usedGlyphs and returns the text encoded as glyph codes. GetDescendantDict sorts those
 * entries into sortedGlyphs and builds a dictionary with a width array. GetToUnicodeCMAP reads the
 * same sorted entries, so it must run after GetDescendantDict. The same table also chooses the
 * glyphs for an embedded font stream, and it can be merged from another font or copied on Clone.
 */
using System;
using System.IO;
using System.Text;
using System.Collections;

namespace Obretec.PDFOneCreate
{
	internal class CidFont : TrueTypeFont
	{
		/// <summary>
		/// Keyed by glyph code; each value is an int array of glyph code, width and the first
		/// character that mapped to that code.
		/// </summary>
		private Hashtable usedGlyphs = null;
		/// <summary>
		/// Snapshot of the usedGlyphs values in WidthComparer order; null until SortGlyphs runs.
		/// </summary>
		private object[] sortedGlyphs = null;
	
		/// <summary>
		/// Returns string for 4 hex digits
		/// </summary>
		private static string ToHex(int value)
		{
			string hexStr = value.ToString(string.Intern("abc/def/hij/klm/nop/qrs/tuv/wxy/z01/234/567/89A/BCD/EFG/HIJ/KLM/NOP/Q/%!@/#$/%^/&*() /12"),
				PdfConstants.InvariantCulture);
			return "0000".Substring(0, 5 - hexStr.Length) + hexStr + string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1482410385));
		}


		internal CidFont(Stream fontStream, float size, ScaleMode encoding, PDFFontEmbedType embedType) : base(fontStream, size, encoding, embedType)
		{
			usedGlyphs = new Hashtable();
		}

		internal CidFont(Stream fontStream, int style, float size, ScaleMode encoding, PDFFontEmbedType embedType, long offset) : base(fontStream, style, size, encoding, embedType, offset)
		{
			usedGlyphs = new Hashtable();
		}

		/// <summary>
		/// Groups runs of consecutive glyph codes as a start code followed by an array of their
		/// widths, and skips glyphs whose width is 1000. For codes 3 (500), 4 (600), 7 (1000) and 9
		/// (250), the result is 3, [500 600], 9, [250]. A skipped glyph leaves prevGid unchanged,
		/// so the next code starts a new run. Needs sortedGlyphs from SortGlyphs.
		/// </summary>
		public ArrayList BuildWidthArray()
		{
			ArrayList widths = new ArrayList();

			ArrayList wArray = new ArrayList();

			int prevGid = -1;

			for(int i = 0; i < sortedGlyphs.Length; i++)
			{
				int[] charAttribs = (int[])sortedGlyphs[i];

				if(charAttribs[1] == 1000)
					continue;

				int currGid = charAttribs[0];

				if(currGid == prevGid + 1)
				{
					wArray.Add(new PDFInteger(charAttribs[1]));
				}
				else
				{
					if(wArray.Count > 0)
					{
						PDFArray wSeq = new PDFArray(wArray);
						widths.Add(wSeq);
					}

					// During the first run wArray is still the starting list, so only later runs
					// need a new one; the old list now belongs to the PDFArray just added.
					if(prevGid >= 0)
						wArray = new ArrayList();

					widths.Add(new PDFInteger(currGid));
					wArray.Add(new PDFInteger(charAttribs[1]));
				}

				prevGid = currGid;
			}

			// Adds the last run, which the loop closes only when a later run begins.
			if(wArray.Count > 0)
				widths.Add(new PDFArray(wArray));

			return widths;
		}

		private void SortGlyphs()
		{
			int charCodeIndex = 0;

			sortedGlyphs = new object[usedGlyphs.Count];

			foreach(int[] charArray in usedGlyphs.Values)
			{
				sortedGlyphs[charCodeIndex] = charArray;
				charCodeIndex += 1;
			}

			System.Array.Sort(sortedGlyphs, new PdfFontBase.WidthComparer());
		}

		// Methods
		public override PDFDictionary GetDescendantDict()
		{
			// Refreshes sortedGlyphs so the width array here and a later GetToUnicodeCMAP call see
			// every glyph recorded so far.
			SortGlyphs();
			
			Hashtable baseFonType2Entries = new Hashtable();
			baseFonType2Entries[new PDFName(string.Intern("df24260e20054a56dfe9fc746dc8f991"))] = new PDFName(string.Intern("df24260e20054a56dfe9fc746dc8f991"));
			baseFonType2Entries[new PDFName(string.Intern("e8f0c76e9ca10ec26a84ef17e3879fcb"))] = new PDFName(string.Intern("037865c9c3c74eaf17cf65f108d2f539"));
			baseFonType2Entries[new PDFName(string.Intern("1e1f2b277333f4c8f1c360aa7240fb8b"))] = new PDFName(GetBaseFontName());
			baseFonType2Entries[new PDFName(string.Intern("011f557a38538817eaf86ca5f5b94918"))] = new PDFName(string.Intern("dfae305e50a0f65b8ef852b3ffb6f393"));

			Hashtable entries = new Hashtable();
			entries[new PDFName(string.Intern("6b3cf49a7e81a8378ac0f90011b2ced6"))] = new PDFInteger(0);
			entries[new PDFName(string.Intern("3ca8080b8be098828756569991d4d3ed"))] = new PdfString2(string.Intern("0000000000000000000000000000"));
			entries[new PDFName(string.Intern("2ac8054382c80263666fe75bb03973e1"))] = new PdfString2(string.Intern("02fb1158c8a28ad9392488cc469330fb"));
			baseFonType2Entries[new PDFName(string.Intern("60ed65003a7e4e33193b9a8c2ae8a6ec"))] = new PDFDictionary(entries);

			baseFonType2Entries[new PDFName(string.Intern("e1e485f4dca1008f72d297c7fdcdbb0e"))] = new PDFInteger(1000);

			ArrayList w = BuildWidthArray();

			// The width entry is left out when every used glyph was skipped for having width 1000.
			if(w.Count > 0)
				baseFonType2Entries[new PDFName(string.Intern("ba159ab3b6efc6f92ebf7d9c8c177311"))] = new PDFArray(w);
			
			PDFDictionary descndt_arr = new PDFDictionary(baseFonType2Entries);
			return descndt_arr;
		}

		/// <summary>
		/// Returns the ToUnicode CMAP stream.
		/// </summary>
		/// <returns>To Unicode cmap stream</returns>
		public override PDFStream GetToUnicodeCMAP()
		{
			// Relies on sortedGlyphs from an earlier GetDescendantDict call; with no used glyphs
			// there is no map to write.
			if(sortedGlyphs.Length == 0)
				return null;

			StringBuilder cmapStr = new StringBuilder(string.Intern("3d0f7bff2e1007515dc8622026f3e015") + ToHex(((int[])sortedGlyphs[0])[0]) +
				ToHex(((int[])sortedGlyphs[sortedGlyphs.Length - 1])[0]) + string.Intern("8054d47c05d7af64022c042350a63e0f"));

			string encCodeStr = null;

#region Construct CMAP string
			int lastCnt = 0;

			for(int counter = 0; counter < sortedGlyphs.Length; counter++)
			{
				if(lastCnt == 0)
				{
					if(counter != 0)
						cmapStr.Append(string.Intern("67cc69ada937ce01b095c9646bc9bf92"));

					// Entries are written in blocks of at most 100, each preceded by its count;
					// 250 glyphs give blocks of 100, 100 and 50.
					lastCnt = Math.Min(100, sortedGlyphs.Length - counter);
					cmapStr.Append(lastCnt).Append(string.Intern("4c9e74f656df89f88b70f234abf48b51"));
				}

				lastCnt--;

				int[] charAttrib = (int[])sortedGlyphs[counter];

				encCodeStr = ToHex(charAttrib[0]);

				// Each entry maps one glyph code, written as both range start and range end, to
				// the character stored with it.
				cmapStr.Append(encCodeStr).Append(encCodeStr).Append(ToHex(charAttrib[2])).Append(string.Intern("fd9260743cc13f367f06ce2152de2dd1"));
			}

			cmapStr.Append(string.Intern("338edc90b0a63dffaf894e3f2c9be1f0"));

			byte[] actStream = PdfConverter.StringToBytes(cmapStr.ToString());

#endregion

			return new PDFStream(new PDFDictionary(new Hashtable()), actStream);
		}

		// Methods
		public override byte[] UpdateGlyphList(string text)
		{
			byte[] encodedText = null;

			int textLen = text.Length;

			int[] charAttribs = null;

			char[] potentialBlocks = new char[textLen];

			int length = 0;

			char ch = '\0';
			int charCode = 0;

			try
			{
				for(int index = 0; index < textLen; index++)
				{
					ch = text[index];

					charAttribs = reader.GetCmapEntry(ch);

					// Characters without a cmap entry are dropped from the encoded output instead
					// of raising an error.
					if(charAttribs == null)
						continue;

					charCode = charAttribs[0];

					// Only the first character seen for a glyph code is kept, so when two
					// characters share a glyph the Unicode map reports the first.
					if(!usedGlyphs.ContainsKey(charCode))
						usedGlyphs[charCode] = new int[] { charCode, charAttribs[1], ch };

					// Glyph codes are gathered as chars; length ends below textLen when characters
					// were dropped.
					potentialBlocks[length++] = (char)charCode;
				}

				encodedText = new TextBytesConverter(Encoding).ToBytes(new String(potentialBlocks, 0, length));
			}
			catch(Exception e)
			{
				// Any failure, including one from the encoder, is rethrown as PDFException with
				// the resource message placed before the original message.
				throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern("131a46488072a56e77f4a62bb4edf3753bfc399e21152f1aa7c40d1068dd8e95")) + e.Message);
			}

			return encodedText;
		}

		public override void CopyWidthsFrom(PDFTrueTypeFont source)
		{
            // The source's font utility must be a CidFont; otherwise the cast throws.
            Hashtable sourceHash = ((CidFont)source.fontUtil).usedGlyphs;

			if(sourceHash == null || sourceHash == usedGlyphs)
				return;

			// Source entries overwrite entries here that have the same glyph code.
			foreach(int v in sourceHash.Keys)
				usedGlyphs[v] = sourceHash[v];
		}

		internal override PDFStream GetEmbeddedFontFile(PDFFontEmbedType embedType)
		{
			// Default is treated as Subset, and usedGlyphs tells the reader which glyphs the
			// stream needs.
			if(embedType == PDFFontEmbedType.Default)
				embedType = PDFFontEmbedType.Subset;

			return reader.CreateFontStream(embedType, usedGlyphs);
		}

		public override object Clone()
		{
			CidFont symbolFontUtil = (CidFont)base.Clone();

			// Hashtable.Clone is shallow: the clone gets its own table, so glyphs added later stay
			// separate, but the int array values are shared.
			symbolFontUtil.usedGlyphs = (Hashtable)this.usedGlyphs.Clone();

			return symbolFontUtil;
		}
	}
}
