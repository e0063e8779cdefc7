/*
 * Describes a file or URL attachment and turns it into PDF objects. The constructor fixes the path
 * and flags. BuildFileSpecDictionary builds the file specification entries, using
 * BuildFileSpecification for the "F" string. LoadStream reads the whole file into an embedded-file
 * stream. ResolveStreamReferences takes that stream from an already parsed document instead.
 * WriteObjects then writes the resource dictionary and the Flate-compressed content stream,
 * recording each object's byte offset in the document's cross-reference data.
 */
using System;
using System.Text;
using System.Collections;

namespace Obretec.PDFOneCreate
{
	internal class ExternalStreamSource
	{
        internal string FilePath;
        internal bool IsUrl;
        internal bool IsVolatile;
        internal bool PathAvailable;
        internal PDFStream Stream;
        internal PDFDictionary ResourceDictionary;
        internal PDFStream ContentStream;

        /// <summary>
        /// Copies every field shallowly, then gives the copy its own clone of Stream. If Stream is
        /// null, the exception is swallowed and the shallow copy is returned, sharing the
        /// original's references.
        /// </summary>
        public Object Clone()
        {
            Object objClone = null;
            try
            {
                objClone = base.MemberwiseClone();

                ExternalStreamSource attach = (ExternalStreamSource)objClone;
                attach.Stream = (PDFStream)this.Stream.Clone();
                attach.FilePath = this.FilePath;                
            }
            catch (Exception)
            {
            }

            return objClone;
        }

        public ExternalStreamSource() { }
        
        public ExternalStreamSource(String filePath, bool isUrl, bool isVolatile)
        {
            this.FilePath = filePath;            
            this.IsUrl = isUrl;
            this.IsVolatile = isVolatile;
            // PathAvailable is true whenever a path was given; the parameterless constructor
            // leaves it false.
            this.PathAvailable = this.IsAttached;
        }

        private bool IsAttached
        {
            get
            {
                if (this.FilePath == null)
                {
                    return false;    
                }
                return true;
            }
        }

        /// <summary>
        /// Splits the path on backslashes and rejoins the non-empty parts with "|". With
        /// PathAvailable, "C:\docs\a.txt" becomes "|C|docs|a.txt", because the trailing colon of a
        /// drive part is dropped. Otherwise it becomes "||C:|docs|a.txt": an extra leading "|" is
        /// added and colons are kept. A null or empty path yields an empty string object.
        /// </summary>
        internal PdfString2 BuildFileSpecification()
        {
            string defaultName = "";

            String delimeter = String.Intern("|");
            char[] delimArray = new char[]{'\\', '\\', '\\', '\\'};                

            string[] nameParts = null;
            int cntr, index, lastIndex;

            if (this.FilePath == null || this.FilePath.Length == 0)
            {
                return new PdfString2();
            }

            nameParts = this.FilePath.Split(delimArray);

            if (this.PathAvailable)
            {
                for (cntr = 0;cntr < nameParts.Length;cntr++)
                {
                    if (nameParts[cntr].Equals(""))
                        continue;

                    // Only parts that contain "|" but no colon are rewritten: a backslash is
                    // inserted just before the first "|".
                    if (nameParts[cntr].IndexOf(delimeter) != -1 && nameParts[cntr].IndexOf(':') == -1)
                    {
                        index = nameParts[cntr].IndexOf(delimeter);
                        nameParts[cntr] = nameParts[cntr].Substring(0, index) + String.Intern("\\") + nameParts[cntr].Substring(index);
                    }

                    if(nameParts[cntr].EndsWith(String.Intern(":")))
                        defaultName = defaultName + delimeter + nameParts[cntr].Substring(0, (nameParts[cntr].Length - 1));

                    else
                        defaultName = defaultName + delimeter + nameParts[cntr];
                }
            }
            else
            {
                defaultName += delimeter;

                for (cntr = 0;cntr < nameParts.Length;cntr++)
                {
                    if (nameParts[cntr].Equals(""))
                        continue;

                    if (nameParts[cntr].IndexOf(delimeter) != -1 && nameParts[cntr].IndexOf(':') == -1)
                    {
                        lastIndex = nameParts[cntr].IndexOf(delimeter);
                        nameParts[cntr] = nameParts[cntr].Substring(0, lastIndex) + String.Intern("\\\\") + nameParts[cntr].Substring(lastIndex);
                    }

                    defaultName = defaultName + delimeter + nameParts[cntr];
                }
            }

            return new PdfString2(defaultName);
        }

        /// <summary>
        /// Reads the entire file in one Read call, sized by the file length cast to int. It marks
        /// the resulting stream with Type /EmbeddedFile and keeps it in Stream. A null or empty
        /// path throws PDFException, and a missing file fails when the FileStream opens.
        /// </summary>
        internal PDFStream LoadStream()
        {
            byte[] fileData;
            
            if (this.FilePath != null && this.FilePath != "")
            {
                System.IO.FileStream fileStream = new System.IO.FileStream(this.FilePath, 
                                                                           System.IO.FileMode.Open,
                                                                           System.IO.FileAccess.Read);

                fileData = new byte[fileStream.Length];
                fileStream.Read(fileData, 0,(int) fileStream.Length);
                fileStream.Close();
                this.Stream = new PDFStream(new PDFDictionary(new Hashtable()), fileData);
                this.Stream.StreamDict.dict[new PDFName(String.Intern("Type"))] = new PDFName(String.Intern("EmbeddedFile"));
            }
            else
            {
                throw new PDFException(PdfConstants.ResourceStore.GetString(String.Intern("CIFilePathNotSpecified_1")));
            }
            return this.Stream;
        }

        /// <summary>
        /// Always sets Type /Filespec and F. A URL gets FS /URL and the raw path as the URL string.
        /// The V true flag is written only for non-URL volatile attachments.
        /// </summary>
        internal PDFDictionary BuildFileSpecDictionary()
        {
            Hashtable hash = new Hashtable();

            hash[new PDFName(String.Intern("Type"))] = new PDFName(String.Intern("Filespec"));
            hash[new PDFName(String.Intern("F"))] = this.BuildFileSpecification();

            if (this.IsUrl == true)
            {
                hash[new PDFName(String.Intern("FS"))] = new PDFName(String.Intern("URL"));
                hash[new PDFName(String.Intern("URL"))] = new PdfString2(this.FilePath);
            }
            else
            {
                if(this.IsVolatile)
                {
                    hash[new PDFName(String.Intern("V"))] = new PDFBoolean(true);
                }
            }
            return new PDFDictionary(hash);
        }

        /// <summary>
        /// Resolves each entry through the original document's reader when one exists, so indirect
        /// references become direct objects. Null values are skipped. Keys are assumed to be
        /// PDFName. Only an "FS" dictionary holding "EF" is acted on, and only with a reader: if
        /// "EF" resolves to a stream, that stream replaces Stream.
        /// </summary>
        internal void ResolveStreamReferences(PDFDictionary filespecDict ,PDFDocument original)
        {
            foreach (DictionaryEntry entry in filespecDict.dict)
            {
                PDFObject key = (PDFObject)entry.Key;
                PDFObject value;
                if (original.reader != null)
                {
                    value = original.reader.ResolveObject(((PDFObject)filespecDict.dict[entry.Key]));
                }
                else
                {
                    value = (PDFObject)filespecDict.dict[entry.Key];                    
                }

                if (value is NullObject)
                    continue;

                string name = ((PDFName)key).GetString();

                switch(name)
                {
                    case "FS":
                        PDFDictionary valueDict = value as PDFDictionary;
                        if (valueDict != null && valueDict.dict.ContainsKey(new PDFName(String.Intern("EF"))))
                        {
                            if (original.reader != null)
                            {
                                PDFObject EFObj = original.reader.ResolveObject((PDFObject)valueDict.dict[new PDFName(String.Intern("EF"))]);
                                PDFStream stream = EFObj as PDFStream;
                                if ( stream != null )
                                    this.Stream = stream;
                            }
                        }
                        break;
                }                
            }
        }
        
        /// <summary>
        /// For each object, records the current bytesWritten as its offset in both the
        /// cross-reference table and offsetArray before writing. It then advances bytesWritten by
        /// the bytes written, so the next object's offset follows on.
        /// </summary>
        public void WriteObjects(PDFDocument document)
        {
            int objectNumber;
            System.IO.MemoryStream compressedStream;

            if (this.ResourceDictionary != null)
            {                
                objectNumber = this.ResourceDictionary.ObjectNumber;
                document.AddToCrossRefTable(document.bytesWritten, this.ResourceDictionary.ObjectNumber);
                document.offsetArray[objectNumber] = document.bytesWritten;
                document.bytesWritten += document.writer.WriteObject(this.ResourceDictionary);
            }

            if (this.ContentStream != null)
            {
                // The content is deflated at the best level into a new memory stream. The Filter
                // /FlateDecode entry is added, and ContentStream.Stream is replaced with the
                // compressed data, so the object keeps the compressed form after this call.
                compressedStream = new System.IO.MemoryStream();

                PdfStreamCompressor.CompressStream(this.ContentStream.Stream, compressedStream, PDFCompressionLevel.Best);

                this.ContentStream.StreamDict.dict[new PDFName(String.Intern("Filter"))] = new PDFName(String.Intern("FlateDecode"));
                this.ContentStream.Stream = compressedStream;

                objectNumber = this.ContentStream.ObjectNumber;
                document.offsetArray[objectNumber] = document.bytesWritten;
                document.AddToCrossRefTable(document.bytesWritten, this.ContentStream.ObjectNumber);
                document.bytesWritten += document.writer.WriteObject(this.ContentStream);
            }
        }
    }
}
