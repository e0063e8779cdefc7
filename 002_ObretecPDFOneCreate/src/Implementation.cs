/*
 * Serializes PDF objects to a binary stream. PDFDictionary holds key/value entries and writes them
 * between dictionary delimiters. PdfWriterBase frames each object with its number and keywords and
 * records which numbers it has already written. XRefTable emits the cross-reference section, the
 * trailer and the startxref tail. Output goes to a file, to a caller's stream, or to an internal
 * MemoryStream that SaveAs later copies to disk, and IOExceptions are rethrown as PDFException
 * carrying the original message.
 */
using System;
using System.Collections;
using System.IO;
using System.Security.Cryptography;
using System.Drawing.Imaging;
using System.Windows.Forms;
using System.Globalization;

namespace Obretec.PDFOneCreate 
{
    /// <summary>
    /// A PDF dictionary whose Hashtable maps key objects to PDFObject values.
    /// </summary>
    [Serializable]
    class PDFDictionary : PDFObject
    {

        /// <summary>
        /// Write casts every key to PDFName, while GetValue also matches PdfString2 keys.
        /// </summary>
        internal Hashtable dict;

        public PDFDictionary(Hashtable m)
        {
            // Copies the given table, so later changes to the caller's Hashtable don't reach this
            // dictionary.
            this.dict = new Hashtable(m);
        }

        /// <summary>
        /// Returns the live table, not a copy, so edits made through it change what Write emits.
        /// </summary>
        public Hashtable GetTable()
        {
            return dict;
        }

        /// <summary>
        /// Looks a value up by key content, not identity, by scanning every entry. A PDFName key
        /// matches on its name text and a PdfString2 key on its text after StripMarkers, so a
        /// separate key instance with the same name still finds the value. Returns null when
        /// nothing matches, including when the dictionary is empty.
        /// </summary>
        public PDFObject GetValue(PDFObject key)
        {
            IDictionaryEnumerator itr = dict.GetEnumerator();
            while (itr.MoveNext())
            {
                if (itr.Key is PDFName && ((PDFName)itr.Key).name == ((PDFName)key).name)
                    return (PDFObject)itr.Value;
                if (itr.Key is PdfString2 && ((PdfString2)itr.Key).StripMarkers() == ((PdfString2)key).StripMarkers())
                    return (PDFObject)itr.Value;
            }
            return null;
        }

        /// <summary>
        /// Emits each key followed by its value in Hashtable enumeration order, which is not
        /// insertion order.
        /// </summary>
        public override int Write(PdfWriter writer)
        {
            BinaryWriter file = writer.Writer;
            // Starts at 2 for the closing delimiter written after the loop, and the 2 added below
            // covers the opening one, so an empty dictionary reports 4.
            int bytesWritten = 2;

            try
            {
                file.Write(PdfConverter.StringToBytes("<<"));
                bytesWritten += 2;
                IDictionaryEnumerator itr = dict.GetEnumerator();

                while (itr.MoveNext())
                {
                    PDFName name = (PDFName)itr.Key;
                    PDFObject value = (PDFObject)dict[name];
                    bytesWritten += name.Write(writer);
                    bytesWritten += value.Write(writer);
                }
                file.Write(PdfConverter.StringToBytes(">>"));
            
            }
            catch (IOException ex)
            {
                throw new PDFException(ex.Message);
            }
            return bytesWritten;
        }

        /// <summary>
        /// Deep copy that clones each key and value through its own Clone. It also copies the three
        /// numbering fields, so the clone keeps the same object identity when written.
        /// </summary>
        public override PDFObject Clone()
        {
            PDFDictionary theClone = new PDFDictionary(new Hashtable());
            IDictionaryEnumerator itr = dict.GetEnumerator();

            while (itr.MoveNext())
            {
                PDFObject key = ((PDFObject)itr.Key).Clone();
                PDFObject value = ((PDFObject)itr.Value).Clone();
                theClone.dict[key] = value;
            }
            theClone.ObjectNumber = this.ObjectNumber;
            theClone.OriginalObjNo = this.originalObjNo;
            theClone.GenerationNumber = this.GenerationNumber;
            return theClone;
        }
    }

    /// <summary>
    /// Base of all PDF values, carrying an object number, the number the object originally had, and
    /// a generation number.
    /// </summary>
    [Serializable]
    abstract class PDFObject
    {
        protected int originalObjNo;
        protected int objNumber;
        protected int genNumber;

        public abstract PDFObject Clone();

        public int ObjectNumber
        {

            get { return objNumber; }
            set { objNumber = value; }
        }

        public int OriginalObjNo
        {
            get { return originalObjNo; }
            set { originalObjNo = value; }
        }

        public int GenerationNumber
        {
            get { return genNumber; }
            set { genNumber = value; }
        }

        /// <summary>
        /// By default writes nothing and reports 0. Subclasses override it to emit their syntax and
        /// return the count.
        /// </summary>
        public virtual int Write(PdfWriter writer)
        {
            return 0;
        }

        /// <summary>
        /// Keeps the reference-based hash inherited from object.
        /// </summary>
        public override int GetHashCode()
        {
            return base.GetHashCode();
        }
    }

    class PdfWriter : PdfWriterBase
    {

        public PdfWriter()
        {
        }

        public PdfWriter(string fileName)
            : base(fileName)
        {
        }

        public PdfWriter(Stream stream)
            : base(stream)
        {
        }
    }
    
	/// <summary>
	/// Owns the output BinaryWriter and the state shared across one write pass: the object numbers
	/// already emitted, the last one written, and the encryption settings.
	/// </summary>
	abstract class PdfWriterBase
	{
		private BinaryWriter file;
		/// <summary>
		/// Only the parameterless constructor sets this, and SaveAs depends on it.
		/// </summary>
		internal MemoryStream MemoryStream;
		internal PdfEncryptor EncryptionState;

		internal Boolean IsEncrypted;
		internal int LastObjectNumber;
		/// <summary>
		/// Maps an object number to true once it is written. No constructor creates this table, so
		/// it must be assigned before the first WriteObject.
		/// </summary>
		internal Hashtable WrittenObjects;

		/// <summary>
		/// Buffers the whole document in memory until SaveAs copies it out.
		/// </summary>
		public PdfWriterBase()
		{
			MemoryStream = new MemoryStream();
			file = new BinaryWriter(MemoryStream);
		}

		public BinaryWriter Writer
		{
			get { return file; }
		}

		public PdfWriterBase(string fileName)
		{
			try
			{
				// FileMode.Create truncates any existing file at that path.
				file = new BinaryWriter(new FileStream(fileName, FileMode.Create));
			}
			catch (IOException e)
			{
				throw new PDFException(e.Message);
			}
		}

		public PdfWriterBase(Stream stream)
		{
			file = new BinaryWriter(stream);
		}

		/// <summary>
		/// Copies the in-memory buffer to a new file. This needs the parameterless constructor,
		/// since the other constructors leave MemoryStream null.
		/// </summary>
		public void SaveAs(string destPath)
		{
			try
			{
				FileStream fos = new FileStream(destPath, FileMode.Create);
				MemoryStream.Position = 0;
				// GetBuffer returns the whole backing array, which can be longer than the data, so
				// the Length bound keeps unused capacity out of the file.
				fos.Write(MemoryStream.GetBuffer(), 0, (int)MemoryStream.Length);
				fos.Flush();
				fos.Close();
			}
			catch (IOException ex)
			{
				throw new PDFException(ex.Message);
			}
		}

		/// <summary>
		/// The header is the prefix, the enum's integer value and the binary marker, and the method
		/// returns the string's length as its count.
		/// </summary>
		public int WriteHeader(PDFVersion ver)
		{
			try
			{
                String version = PdfConstants.PdfHeaderPrefix + (int)ver + PdfConstants.BinaryHeaderMarker;
				Writer.Write(PdfConverter.StringToBytes(version));
				return version.Length;
			}
			catch (IOException ex)
			{
				throw new PDFException(ex.Message);
			}
		}

		/// <summary>
		/// Returns 0 and writes nothing if this object number was already written, so an object
		/// reached twice appears once. Otherwise it frames the body with the number, a generation
		/// of 0 regardless of GenerationNumber, and the object keywords. It returns the combined
		/// length of the intro, the body count and the closing text.
		/// </summary>
		internal int WriteObject(PDFObject onObject)
		{
			int startPos = 0;
			if (WrittenObjects[onObject.ObjectNumber] != null)
			{
				return 0;
			}

			// The object is marked before its body is written, so any WriteObject call for the
			// same number made while writing the body returns 0.
			WrittenObjects[onObject.ObjectNumber] = true;
			LastObjectNumber = onObject.ObjectNumber;

			try
			{
				String objIntro = onObject.ObjectNumber.ToString(CultureInfo.InvariantCulture) + PdfConstants.SpaceChar 
					+ 0.ToString(CultureInfo.InvariantCulture) + PdfConstants.SpaceChar + PdfConstants.ObjectKeyword + PdfConstants.SpaceChar;
				Writer.Write(PdfConverter.StringToBytes(objIntro));
			
				startPos += objIntro.Length;
				startPos += onObject.Write((PdfWriter)this);
				String objFinish = PdfConstants.SpaceChar + PdfConstants.EndObjectKeyword;
				Writer.Write(PdfConverter.StringToBytes(objFinish));
				startPos += objFinish.Length;
			}
			catch (IOException ex)
			{
				throw new PDFException(ex.Message);
			} 
			return startPos;
		}
        

		internal int WriteXref(XRefTable onReference, long startCrossReference)
		{
            // Locks on this writer so the entries and trailer aren't interleaved with other code
            // holding the same lock.
            lock(this)
			try 
			{
				return onReference.WriteEntries((PdfWriter)this, startCrossReference);
			}
			catch (IOException ex)
			{
				throw new PDFException(ex.Message);
			}
		}

		/// <summary>
		/// Writes the object, then the startxref keyword, the given offset and the end-of-file
		/// marker. The returned count covers only the object, not this tail.
		/// </summary>
		internal int WriteObjectAndStartXref(XRefStream onObject, long startCrossReference)
		{
			int position = WriteObject(onObject);
			String offset = 
				PdfConstants.StartXRefKeyword + PdfConstants.LineBreak + 
				startCrossReference.ToString(CultureInfo.InvariantCulture) + PdfConstants.LineBreak + PdfConstants.EndOfFileMarker + PdfConstants.LineBreak;
			file.Write(PdfConverter.StringToBytes(offset));
			return position;
		}

		/// <summary>
		/// Sets each field to null after closing it, so a second Close does nothing. Closing the
		/// BinaryWriter also closes its underlying stream.
		/// </summary>
		internal void Close()
		{
			if (MemoryStream != null)
			{
				MemoryStream.Close();
				MemoryStream = null;
			}
			if (file != null)
			{
				file.Close();
				file = null;
			}
		}
	} 
    /// <summary>
    /// Keeps parallel lists of offset, generation and in-use flag indexed by object number,
    /// together with the trailer dictionary.
    /// </summary>
    internal class XRefTable
    {
        private ArrayList offset;
        private ArrayList generation;
        private ArrayList usage;

        private PDFDictionary trailerDict;

        /// <summary>
        /// Ascending copy of the offsets, filled only by the three-list constructor.
        /// </summary>
        internal long[] SortedOffsets;

        public XRefTable()
        {
            this.offset = new ArrayList();
            this.generation = new ArrayList();
            this.usage = new ArrayList();
            this.trailerDict = new PDFDictionary(new Hashtable());
        }

        public PDFDictionary Trailer
        {
            get { return trailerDict; }
            set { trailerDict = value; }
        }

        public ArrayList Generations
        {
            get { return generation; }
            set { generation = value; }
        }

        public ArrayList Usages
        {
            get { return usage; }
            set { usage = value; }
        }

        public ArrayList Offsets
        {
            get { return offset; }
            set { offset = value; }
        }

        /// <summary>
        /// Takes the caller's lists without copying them and forces entry 0 to be the free-list
        /// head: offset 0, generation 65535, not in use. An empty list gets that entry appended.
        /// </summary>
        public XRefTable(ArrayList offset, ArrayList generation, ArrayList usage, PDFDictionary trailorDict)
        {
            this.offset = offset;
            this.generation = generation;
            this.usage = usage;
            this.trailerDict = trailorDict;

            if (this.offset.Count >= 1)
            {
                this.offset[0] = 0;
                generation[0] = 65535;
                this.usage[0] = false;
            }
            else
            {
                this.offset.Add(0L);
                generation.Add(65535);
                this.usage.Add(false);
            }
        }

        /// <summary>
        /// Copies offsets and generations but leaves usage empty, so WriteEntries marks every entry
        /// whose offset isn't -1 as in use. The generation list must be at least as long as the
        /// offset list.
        /// </summary>
        public XRefTable(ArrayList offset, ArrayList generation, ArrayList usage)
        {
            this.offset = new ArrayList();
            this.generation = new ArrayList();
            this.usage = new ArrayList();

            int length = offset.Count;
            SortedOffsets = new long[length];

            for (int i = 0; i < length; ++i)
            {
                this.offset.Add(offset[i]);
                this.generation.Add(generation[i]);
                // Parsing each entry's text accepts boxed int or long offsets alike, so offsets
                // 300, 15 and 900 sort to 15, 300 and 900.
                SortedOffsets[i] = long.Parse(offset[i].ToString(),CultureInfo.InvariantCulture);
            }
            Array.Sort(SortedOffsets);
        }

        /// <summary>
        /// Writes the xref keyword, a single subsection starting at object 0 that covers every
        /// entry, the trailer dictionary and the startxref tail, and returns the counted length.
        /// </summary>
        public int WriteEntries(PdfWriter writer, long startCrossReference)
        {
            BinaryWriter file = writer.Writer;
            int bytesWritten = 6;

            int start = 0;
            int number = 0;
            int padding = 0;
            String number1 = string.Empty; ;
            String theNumber = string.Empty;;
            String fileEnd = string.Empty;
            int stringLength = 0;
            long entryOffset = 0;

            try
            {
                file.Write(PdfConverter.StringToBytes(PdfConstants.XRefKeyword + PdfConstants.LineBreak));
                number = (int)this.offset.Count;

                number1 = number.ToString(CultureInfo.InvariantCulture);
                // Also records the entry count on the writer as its LastObjectNumber.
                writer.LastObjectNumber = offset.Count;
                file.Write(PdfConverter.StringToBytes("0" + ' ' + number1 + PdfConstants.LineBreak));
                bytesWritten += number1.Length + 4;
                while (start < number)
                {
                    entryOffset = long.Parse(offset[start].ToString(), CultureInfo.InvariantCulture);
                    // An offset of -1 is written as a free entry with zero offset and generation
                    // 65535.
                    if (entryOffset != -1)
                    {
                        padding = 0;
                        theNumber = entryOffset.ToString(CultureInfo.InvariantCulture);
                        stringLength = theNumber.Length;
                        // Left-pads the offset to 10 digits, so 1234 becomes 0000001234.
                        while (padding < 10 - stringLength)
                        {
                            file.Write((byte) 48);
                            padding++;
                        }
                        file.Write(PdfConverter.StringToBytes(theNumber + ' '));

                        // Only entries 0 and 1 use their stored generation, and later entries
                        // always get 00000. With entry 0 at 65535 and not in use, its line reads
                        // 0000000000 65535 f.
                        if (start > 1)
                            theNumber =  "00000";
                        else
                            theNumber = ((int)generation[start]).ToString(CultureInfo.InvariantCulture);

                        stringLength = theNumber.Length;
                        // Left-pads the generation to 5 digits, so 0 becomes 00000.
                        while (stringLength < 5)
                        {
                            file.Write((byte) '0');
                            stringLength++;
                        }
                        
                        file.Write(PdfConverter.StringToBytes(theNumber + ' '));

                        // Entries beyond the end of the usage list default to in use.
                        if (start < usage.Count)
                        {
                            if ((bool) usage[start])
                            {
                                file.Write((byte) 'n');
                            }
                            else
                            {
                                file.Write((byte) 'f');
                            }
                        }
                        else
                        {
                            file.Write((byte) 'n');
                        }
                        file.Write(PdfConverter.StringToBytes(PdfConstants.LineBreak));
                        // Every entry adds a fixed 20 to the count.
                        bytesWritten += 20;
                    }
                    else
                    {
                        file.Write(PdfConverter.StringToBytes("0000000000 65535 f" + PdfConstants.LineBreak));
                        bytesWritten += 20;
                    }
                    start++;
                }

                file.Write(PdfConverter.StringToBytes("trailer" + PdfConstants.LineBreak));
                bytesWritten += 9;
                bytesWritten += trailerDict.Write(writer);
                fileEnd = PdfConstants.StartXRefKeyword + PdfConstants.LineBreak +
                    startCrossReference.ToString(CultureInfo.InvariantCulture) + PdfConstants.LineBreak + PdfConstants.EndOfFileMarker + PdfConstants.LineBreak;
                file.Write(PdfConverter.StringToBytes(fileEnd));
            }
            catch (IOException ex)
            {
                throw new PDFException(ex.Message);
            }
            // Adds the length of the startxref tail, built above, to the running count.
            return bytesWritten + fileEnd.Length;
        }
    }
}
