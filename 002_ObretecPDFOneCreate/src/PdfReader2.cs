using System;
using System.IO;
using System.Collections;
using System.Diagnostics;
using System.Text;
using System.Globalization;
using System.Text.RegularExpressions;
using StringDecoder;

namespace Obretec.PDFOneCreate
{
    internal class PdfReader2
    {
        internal FileStream SourceStream;     // FILE stream pointer
        internal BufferedStream BufferedInput;
        internal byte[] RawData;
        private long xrefOffset;              // offset of the latest cross-reference section
        internal string Text;                 // text of the current buffer
        private ArrayList objectOffsets;      // store byte offset of each object
        private ArrayList generationNumbers;  // store generation number
        private ArrayList entryLoaded;        // true once the entry of the object has been read
        private ArrayList freeObjects;        // numbers of the free objects

        internal XRefTable CrossRefTable;
        internal PdfEncryptor Security;
        internal bool IsEncrypted;
        internal int CurrentObjectNumber;
        internal int CurrentGeneration;
        private PDFObject encryptDictionary;  //encrypt
        internal PDFObject InfoDictionary;
        internal PDFObject RootCatalog;       //pdf_catalog
        private PDFObject documentIdObject;
        private string documentId;
        private PDFObject documentIdString;
        private long xrefStreamOffset;
        private Hashtable objectCache;
        private long prevXrefOffset;
        private long lastScanOffset;
        private long objectCount;             // number of objects in cross-reference table
        internal static string Whitespace;
        internal static string TokenSeparator;
        private static Regex startXrefRegex;
        private static Regex xrefRegex;
        private static Regex trailerRegex;
        private static Regex rootRegex;
        private static Regex trailerStartRegex;
        private static Regex objectNumberRegex;
        private static Regex tokenRegex;
        private static Regex objectHeaderRegex;
        private static Regex endStreamRegex;

        private Match currentMatch;
        private int skipLength;

        internal PdfReader2(string filePath, bool allObjects)
        {
            try
            {
                SourceStream = new FileStream(filePath, FileMode.Open, FileAccess.Read);
                SourceStream.Lock(0, SourceStream.Length);
                BufferedInput = new BufferedStream(SourceStream);
                RawData = new byte[SourceStream.Length];
                SourceStream.Read(RawData, 0, RawData.Length);
                Text = PdfConverter.BytesToString(RawData);
            }
            catch (FileLoadException fileLoadExc)
            {
                throw new PDFException(fileLoadExc.Message);
            }
            prevXrefOffset = objectCount = -1;
        }

        public PdfReader2(string filePath)
        {
            try
            {
                SourceStream = new FileStream(filePath, FileMode.Open, FileAccess.Read);
                SourceStream.Lock(0, SourceStream.Length);
                BufferedInput = new BufferedStream(SourceStream);
            }
            catch (FileLoadException fileLoadExc)
            {
                throw new PDFException(fileLoadExc.Message);
            }
            prevXrefOffset = objectCount = -1;
            FindStartXrefOffset();
            IsEncrypted = true;
        }

        public PdfReader2(Stream stream)
        {
            try
            {
                BufferedInput = new BufferedStream(stream);
            }
            catch (FileLoadException fileLoadExc)
            {
                throw new PDFException(fileLoadExc.Message);
            }
            prevXrefOffset = objectCount = -1;
            FindStartXrefOffset();
            IsEncrypted = true;
        }

        private PdfString2 ParseString(int start)
        {
            char current = Text[start];
            string text = "";
            byte[] data = null;
            bool isHex = false;
            bool isUnicode = false;

            if (current == '<')
            {
                isHex = true;
                Match hexMatch = objectNumberRegex.Match(Text, start);
                if (hexMatch.Success && hexMatch.Groups[3].Success)
                {
                    text = Text.Substring(start, hexMatch.Index - start + 1);
                    skipLength = text.Length - 1;
                    text = text.Replace(string.Intern(StringDecryptor.Decrypt("", 65643066)), "");
                    text = text.Replace(string.Intern(StringDecryptor.Decrypt("", 1505700656)), "");
                    text = text.Replace(string.Intern(StringDecryptor.Decrypt("", 1338657539)), "");
                }
                if (text.Length <= 2)
                    return new PdfString2("", true);

                text = text.Substring(1, text.Length - 2);
                data = new byte[text.Length / 2];
                int position = 0;
                for (int n = 0; n < text.Length / 2; n++)
                {
                    data[n] = (byte)int.Parse(text.Substring(position, 2), NumberStyles.HexNumber, CultureInfo.InvariantCulture);
                    position += 2;
                }
                if (Security != null && IsEncrypted)
                    data = Security.DecryptObject(data, CurrentObjectNumber, CurrentGeneration);
                if (data[0] == 254 && data[1] == 255)
                    isUnicode = true;
            }
            else
            {
                int depth = 1;	// nesting of parentheses
                int end = start + 1;
                try
                {
                    while (depth > 0)
                    {
                        current = (char)RawData[end];
                        if (current == '\\')	// if it is an escape sequence
                        {
                            byte next = RawData[end + 1];
                            if (next == 92 || next == 40 || next == 41)
                                end++;
                        }
                        else if (current == '(')
                            depth++;
                        else if (current == ')')
                            depth--;
                        end++;
                    }
                }
                catch
                {
                    throw new PDFException(string.Intern(StringDecryptor.Decrypt("", 1100690778)));
                }

                text = Text.Substring(start, end - start);
                skipLength = text.Length - 1;
                data = new byte[end - start - 2];
                for (int s = 0; s < end - start - 2; s++)
                    data[s] = RawData[start + s + 1];
                data = PdfString.UnescapeBytes(data);
                if (Security != null && IsEncrypted)
                    data = Security.DecryptObject(data, CurrentObjectNumber, CurrentGeneration);
                if (data.Length > 1 && data[0] == 254 && data[1] == 255)
                    isUnicode = true;
            }

            if (isUnicode)
            {
                PdfString unicodeString = new PdfString(PdfConverter.BytesToUnicodeString(data), isHex);
                unicodeString.Bytes = data;
                return unicodeString;
            }

            PdfString2 result = new PdfString2(PdfConverter.BytesToString(data), isHex);
            result.Bytes = data;
            return result;
        }

        internal PDFObject ParseObject(int offset)
        {
            if (offset >= Text.Length)
                return new NullObject();

            currentMatch = tokenRegex.Match(Text, offset);
            if (!currentMatch.Success)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1540037946))));

            if (skipLength > 0)
                skipLength = 0;

            if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 943934596))].Success)
            {
                ArrayList items = new ArrayList();
                while (true)
                {
                    PDFObject item = ParseObject(currentMatch.Index + currentMatch.Length + skipLength);
                    if (item == null)
                        throw new PDFException(string.Intern(StringDecryptor.Decrypt("", 1900010190)));
                    ParseMarker arrayMarker = item as ParseMarker;
                    if (arrayMarker != null)
                    {
                        if (arrayMarker.Code != 1)
                            throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 565675878))));
                        return new PDFArray(items);
                    }
                    items.Add(item);
                }
            }

            if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 79011379))].Success)
                return new ParseMarker(1);

            if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 778266552))].Success)
            {
                if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 1910102098))].Success)
                    return new PDFBoolean(true);
                if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 1948998387))].Success)
                    return new PDFBoolean(false);
                return new NullObject();
            }

            if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 878290777))].Success)
            {
                Hashtable entries = new Hashtable();
                while (true)
                {
                    PDFObject key = ParseObject(currentMatch.Index + currentMatch.Length + skipLength);
                    if (key == null)
                        throw new PDFException(string.Intern(StringDecryptor.Decrypt("", 873262062)));
                    ParseMarker marker = key as ParseMarker;
                    if (marker != null && marker.Code == 2)
                        return new PDFDictionary(entries);
                    if (marker != null && marker.Code == 3)
                        break;

                    PDFObject value = ParseObject(currentMatch.Index + currentMatch.Length);
                    if (value == null)
                        throw new PDFException(string.Intern(StringDecryptor.Decrypt("", 1184087365)));
                    entries[key] = value;
                }

                // the dictionary is followed by stream data
                PDFObject lengthObject = (PDFObject)entries[new PDFName(string.Intern(StringDecryptor.Decrypt("", 2042939312)))];
                byte[] source = new byte[RawData.Length];
                for (int k = 0; k < RawData.Length; k++)
                    source[k] = RawData[k];
                int streamObjectNumber = CurrentObjectNumber;
                int streamGeneration = CurrentGeneration;
                string sourceText = Encoding.ASCII.GetString(source, 0, source.Length);

                int dataStart = currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 1736055399))].Index
                    + currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 528575317))].Length;
                while (RawData[dataStart] == 32 || RawData[dataStart] == 9)
                    dataStart++;
                if (RawData[dataStart] == 13)
                    dataStart++;
                if (RawData[dataStart] == 10)
                    dataStart++;

                int dataLength = 0;
                bool lengthValid = false;
                if (lengthObject != null)
                {
                    int declaredLength = ((PDFInteger)ResolveObject(lengthObject)).GetInt();
                    int dataEnd = dataStart + declaredLength;
                    dataEnd = dataEnd < source.Length ? dataEnd : source.Length - 9;
                    while (source[dataEnd] == 32 || source[dataEnd] == 9 || source[dataEnd] == 10 || source[dataEnd] == 13)
                        dataEnd++;
                    if (dataEnd < sourceText.Length - 9
                        && sourceText.Substring(dataEnd, 9).Equals(string.Intern(StringDecryptor.Decrypt("", 1928662010))))
                    {
                        dataLength = declaredLength;
                        lengthValid = true;
                    }
                }
                if (!lengthValid)
                {
                    Match endMatch = endStreamRegex.Match(sourceText, dataStart);
                    int endIndex = endMatch.Groups[1].Index;
                    endIndex += endMatch.Groups[1].Value.Length - 9;
                    dataLength = endIndex - dataStart;
                }

                PDFObject filter = (PDFObject)entries[new PDFName(string.Intern(StringDecryptor.Decrypt("", 492346042)))];
                PDFObject decodeParms = (PDFObject)entries[new PDFName(string.Intern(StringDecryptor.Decrypt("", 1530468364)))];
                if (decodeParms == null)
                    decodeParms = (PDFObject)entries[new PDFName(string.Intern(StringDecryptor.Decrypt("", 1272628579)))];

                byte[] streamData = null;
                if (dataLength > 0)
                {
                    streamData = new byte[dataLength];
                    int target = 0;
                    for (int position = dataStart; position < dataStart + dataLength; position++)
                    {
                        streamData[target] = source[position];
                        target++;
                    }
                    if (Security != null && IsEncrypted)
                        streamData = Security.DecryptObject(streamData, streamObjectNumber, streamGeneration);
                }

                PDFStream stream = new PDFStream(new PDFDictionary(entries), streamData);
                stream.filters = ResolveObject(filter);
                stream.decodeParms = ResolveObject(decodeParms);
                if (stream.filters == null)
                    return stream;
                if (stream.filters is PDFArray)
                {
                    ArrayList filters = ((PDFArray)stream.filters).GetItems();
                    for (int k = 0; k < filters.Count; k++)
                        filters[k] = ResolveObject((PDFObject)filters[k]);
                }
                if (stream.decodeParms != null && stream.decodeParms is PDFArray)
                {
                    ArrayList parms = ((PDFArray)stream.decodeParms).GetItems();
                    for (int k = 0; k < parms.Count; k++)
                        parms[k] = ResolveObject((PDFObject)parms[k]);
                }
                return stream;
            }

            if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 2072830010))].Success)
                return ParseString(currentMatch.Index + currentMatch.Length - 1);

            if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 605248110))].Success)
            {
                int referenceNumber = 0;
                int referenceGeneration = 0;
                try
                {
                    referenceNumber = int.Parse(currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 102107568))].ToString().Trim(), CultureInfo.InvariantCulture);
                    referenceGeneration = int.Parse(currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 1163329500))].ToString().Trim(), CultureInfo.InvariantCulture);
                }
                catch
                {
                    throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1955140260))));
                }
                XRefEntry reference = new XRefEntry(referenceNumber, referenceGeneration);
                reference.OriginalObjNo = referenceNumber;
                return reference;
            }

            if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 478420910))].Success)
            {
                string numString2 = currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 1386228925))].ToString();
                try
                {
                    if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 892977712))].Success
                        && currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 784101327))].ToString().CompareTo(string.Intern(StringDecryptor.Decrypt("", 201006))) == 0)
                        return new PDFReal(float.Parse(string.Concat(string.Intern(StringDecryptor.Decrypt("", 1166723688)), numString2.Trim()), PdfConstants.InvariantCulture));
                    return new PDFReal(float.Parse(numString2.Trim(), PdfConstants.InvariantCulture));
                }
                catch (Exception e)
                {
                    throw new PDFException(e.Message + "Invalid Real");
                }
            }

            if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 804727665))].Success)
            {
                string numString = currentMatch.Groups[string.Intern("numString")].Value;
                try
                {
                    long value = long.Parse(numString.Trim(), CultureInfo.InvariantCulture);
                    if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 1785652332))] != null
                        && currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 1233816403))].Value.CompareTo(string.Intern(StringDecryptor.Decrypt("", 1819867489))) == 0)
                    {
                        if (value <= int.MaxValue)
                            return new PDFInteger((int)(-value));
                        return new PDFNumber(-value);
                    }
                    if (value <= int.MaxValue)
                        return new PDFInteger((int)value);
                    return new PDFNumber(value);
                }
                catch (Exception e)
                {
                    throw new PDFException(e.Message + "Invalid Integer or Double");
                }
            }

            if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 1399384404))].Success)
            {
                string nameString = currentMatch.Groups[string.Intern("Name")].Value;
                return new PDFName(PDFName.Parse(nameString.Trim()));
            }

            if (currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 154329869))].Success)
            {
                if (!currentMatch.Groups[string.Intern(StringDecryptor.Decrypt("", 995120925))].Success)
                    return new ParseMarker(2);
                return new ParseMarker(3);
            }

            return new NullObject();
        }

        internal PDFDictionary ReadTrailerDictionary(long offset)
        {
            PDFDictionary trailer = null;
            long available = 0;
            Match trailerMatch = trailerRegex.Match(Text);
            if (trailerMatch.Success)
            {
                Match rootMatch = rootRegex.Match(Text, trailerMatch.Index);
                if (rootMatch.Success)
                {
                    trailer = ParseObject(trailerMatch.Index + 7) as PDFDictionary;
                    if (trailer == null)
                        throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 754638865))));
                    return trailer;
                }
                if (trailerStartRegex.Match(Text, trailerMatch.Index).Success)
                    throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1010136642))));

                try
                {
                    available = GetAvailableMemory();
                }
                catch
                {
                    available = 1024;
                }
                long length = 1024 <= available ? 1024 : available;
                length = Math.Min(length, BufferedInput.Length - offset);
                RawData = new byte[length];
                BufferedInput.Position = offset;
                BufferedInput.Read(RawData, 0, RawData.Length);
                Text = Encoding.ASCII.GetString(RawData);
                return FindTrailerDictionary(offset);
            }

            try
            {
                available = GetAvailableMemory();
            }
            catch
            {
                available = 1024;
            }
            long bufferLength = 1024 > available ? available : 1024;
            bufferLength = Math.Max(bufferLength, BufferedInput.Length - offset);
            RawData = new byte[bufferLength];
            BufferedInput.Position = offset;
            BufferedInput.Read(RawData, 0, RawData.Length);
            Text = Encoding.ASCII.GetString(RawData);
            trailer = FindTrailerDictionary(offset + Text.Length);
            return trailer;
        }

        private PDFDictionary FindTrailerDictionary(long offset)
        {
            PDFDictionary trailer = null;
            long available = 0;
            Match trailerMatch = trailerRegex.Match(Text);
            if (trailerMatch.Success)
            {
                Match rootMatch = rootRegex.Match(Text, trailerMatch.Index);
                if (rootMatch.Success)
                {
                    trailer = ParseObject(trailerMatch.Index + 7) as PDFDictionary;
                    if (trailer != null)
                        return trailer;
                    throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1257277986))));
                }
                if (trailerStartRegex.Match(Text, trailerMatch.Index).Success)
                    throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1602536903))));

                try
                {
                    available = GetAvailableMemory();
                }
                catch
                {
                    available = 1024;
                }
                long length = 1024 <= available ? 1024 : available;
                length = Math.Min(length, BufferedInput.Length - offset);
                RawData = new byte[length];
                BufferedInput.Position = offset;
                BufferedInput.Read(RawData, 0, RawData.Length);
                Text = Encoding.ASCII.GetString(RawData);
                return FindTrailerDictionary(offset);
            }

            if (offset >= BufferedInput.Length)
                throw new PDFException(PDFExceptionMsg.TrailerNotFound);

            try
            {
                available = GetAvailableMemory();
            }
            catch
            {
                available = 1024;
            }
            long bufferLength = 1024 <= available ? 1024 : available;
            bufferLength = Math.Max(bufferLength, BufferedInput.Length - offset);
            RawData = new byte[bufferLength];
            BufferedInput.Position = offset;
            BufferedInput.Read(RawData, 0, RawData.Length);
            Text = Encoding.ASCII.GetString(RawData);
            trailer = FindTrailerDictionary(offset + Text.Length);
            return trailer;
        }

        private void ProcessTrailer(PDFDictionary trailer)
        {
            PDFObject value = trailer.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 1177660653)))] as PDFObject;
            if (value != null)
            {
                PDFInteger prevInteger = value as PDFInteger;
                if (prevInteger != null)
                    prevXrefOffset = prevInteger.GetLong();
                PDFNumber prevNumber = value as PDFNumber;
                if (prevNumber != null)
                    prevXrefOffset = prevNumber.AsLong();
                if (prevNumber == null && prevInteger == null)
                    throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 215297039))));
            }

            value = trailer.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 116830148)))] as PDFObject;
            if (value == null)
                objectCount = -1;
            PDFInteger sizeInteger = value as PDFInteger;
            if (sizeInteger != null)
                objectCount = sizeInteger.GetLong();
            PDFNumber sizeNumber = value as PDFNumber;
            if (sizeNumber != null)
                objectCount = sizeNumber.AsLong();
            if (sizeNumber == null && sizeInteger == null)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 228983506))));
            if (objectCount < 0 || objectCount > Math.Min(BufferedInput.Length, (long)int.MaxValue))
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 228983506))));

            if (RootCatalog == null)
            {
                value = trailer.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 934789836)))] as PDFObject;
                if (value != null)
                {
                    XRefEntry rootReference = value as XRefEntry;
                    if (rootReference != null)
                        RootCatalog = rootReference;
                    PDFDictionary rootDictionary = value as PDFDictionary;
                    if (rootDictionary != null)
                        RootCatalog = new PDFCatalog(rootDictionary);
                    if (rootDictionary == null && rootReference == null)
                        throw new PDFException(string.Intern(StringDecryptor.Decrypt("", 1891932333)));
                }
            }

            if (encryptDictionary == null)
            {
                value = trailer.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 342371156)))] as PDFObject;
                if (value != null)
                {
                    PDFDictionary encryptDict = value as PDFDictionary;
                    if (encryptDict != null)
                        encryptDictionary = encryptDict;
                    XRefEntry encryptReference = value as XRefEntry;
                    if (encryptReference != null)
                        encryptDictionary = encryptReference;
                    if (encryptReference == null && encryptDict == null)
                        throw new PDFException(string.Intern(StringDecryptor.Decrypt("", 2111019145)));
                }
            }

            if (InfoDictionary == null)
            {
                value = trailer.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 1152396535)))] as PDFObject;
                if (value != null)
                {
                    PDFDictionary infoDict = value as PDFDictionary;
                    if (infoDict != null)
                        InfoDictionary = infoDict;
                    XRefEntry infoReference = value as XRefEntry;
                    if (infoReference != null)
                        InfoDictionary = infoReference;
                    if (infoReference == null && infoDict == null)
                        throw new PDFException(string.Intern(StringDecryptor.Decrypt("", 2081450737)));
                }
            }

            if (documentId == null)
            {
                value = trailer.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 7199181)))] as PDFObject;
                if (value != null)
                {
                    PDFArray idArray = value as PDFArray;
                    if (idArray != null)
                    {
                        PdfString2 firstId = idArray.Items[0] as PdfString2;
                        if (firstId == null)
                            throw new PDFException(string.Intern(StringDecryptor.Decrypt("", 790900746)));
                        documentIdString = firstId;
                        documentId = firstId.StripMarkers();
                    }
                    XRefEntry idReference = value as XRefEntry;
                    if (idReference != null)
                        documentIdObject = idReference;
                    if (idArray == null && idReference == null)
                        throw new PDFException(string.Intern(StringDecryptor.Decrypt("", 1175237777)));
                }
            }

            value = trailer.GetValue(new PDFName(string.Intern(StringDecryptor.Decrypt("", 1540899013))));
            if (value == null)
                return;
            PDFInteger streamInteger = value as PDFInteger;
            if (streamInteger != null)
                xrefStreamOffset = streamInteger.GetLong();
            PDFNumber streamNumber = value as PDFNumber;
            if (streamNumber != null)
                xrefStreamOffset = streamNumber.AsLong();
            if (streamInteger == null && streamNumber == null)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1326422345))));
        }

        internal long FindStartXrefOffset()
        {
            if (BufferedInput.Length >= 1024)	//for finding "startxref\n<xrefval>\nEOF
            {
                BufferedInput.Position = BufferedInput.Length - 1024;
                RawData = new byte[1024];
                BufferedInput.Read(RawData, 0, 1024);
            }
            else
            {
                RawData = new byte[BufferedInput.Length];
                BufferedInput.Position = 0;
                BufferedInput.Read(RawData, 0, (int)BufferedInput.Length);
            }
            Text = Encoding.ASCII.GetString(RawData, 0, RawData.Length);

            Match matchResult = startXrefRegex.Match(Text);
            if (!matchResult.Success)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1421742948))));

            long offset;
            if (matchResult.Groups[2].Success)
            {
                offset = long.Parse(matchResult.Groups[2].Value.Trim(), CultureInfo.InvariantCulture);
                if (offset > xrefOffset)
                    xrefOffset = offset;
                return offset;
            }

            if (!matchResult.Groups[3].Success)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 910261740))));
            offset = long.Parse(matchResult.Groups[3].Value.Trim(), CultureInfo.InvariantCulture);
            if (offset > xrefOffset)
                xrefOffset = offset;
            return offset;
        }

        public void ReadXref(long offset, bool isStream)
        {
            long bufferSize = 0;
            long lastObject = 0;

            ProcessTrailer(offset);
            if (objectOffsets == null && objectCount > 0)
            {
                objectOffsets = new ArrayList();
                generationNumbers = new ArrayList();
                entryLoaded = new ArrayList();
                freeObjects = new ArrayList();
                for (int k = 0; k < objectCount; k++)
                {
                    entryLoaded.Add(false);
                    objectOffsets.Add(-1);
                    generationNumbers.Add(-1);
                }
            }

            bufferSize = objectCount * 30;
            if (BufferedInput.Length - offset > bufferSize)
            {
                RawData = new byte[bufferSize];
                BufferedInput.Position = offset;
                BufferedInput.Read(RawData, 0, (int)bufferSize);
            }
            else
            {
                RawData = new byte[BufferedInput.Length - offset];
                BufferedInput.Position = offset;
                BufferedInput.Read(RawData, 0, RawData.Length);
            }
            Text = Encoding.ASCII.GetString(RawData, 0, RawData.Length);

            Match entry = xrefRegex.Match(Text);
            while (lastObject < objectCount - 1 && entry.Success && entry.Groups[5].Success)
            {
                long firstObject = long.Parse(entry.Groups[6].Value, CultureInfo.InvariantCulture);
                long count = long.Parse(entry.Groups[7].Value, CultureInfo.InvariantCulture);
                lastObject = firstObject + count - 1;
                if (lastObject > objectCount)
                    break;

                int objectNumber = (int)firstObject;
                if (entryLoaded.Count < objectNumber + (int)lastObject)
                {
                    for (int n = entryLoaded.Count; n < objectNumber + (int)count; n++)
                    {
                        entryLoaded.Add(false);
                        generationNumbers.Add(-1);
                        objectOffsets.Add(-1);
                        freeObjects.Add(-1);
                    }
                }

                for (int p = 0; p < (int)count; p++)
                {
                    entry = entry.NextMatch();
                    if (objectNumber < objectCount && entry.Success && entry.Groups[1].Success
                        && entry.Groups[4].Value != string.Intern(StringDecryptor.Decrypt("", 1452638040))
                        && freeObjects != null && !freeObjects.Contains(objectNumber)
                        && !(bool)entryLoaded[objectNumber])
                    {
                        objectOffsets[objectNumber] = long.Parse(entry.Groups[2].Value, CultureInfo.InvariantCulture);
                        generationNumbers[objectNumber] = int.Parse(entry.Groups[3].Value, CultureInfo.InvariantCulture);
                        entryLoaded[objectNumber] = true;
                    }
                    else if (entry.Groups[4].Value == string.Intern(StringDecryptor.Decrypt("", 1277907569)))
                    {
                        if (freeObjects == null)
                            freeObjects = new ArrayList();
                        freeObjects.Add(objectNumber);
                    }
                    objectNumber++;
                }
                entry = entry.NextMatch();
            }

            if (isStream)
            {
                int size = (BufferedInput.Length - xrefStreamOffset >> 2) <= (int)bufferSize
                    ? (int)(BufferedInput.Length - xrefStreamOffset) >> 2
                    : (int)bufferSize;
                RawData = new byte[size];
                BufferedInput.Position = xrefStreamOffset;
                BufferedInput.Read(RawData, 0, RawData.Length);
                Text = Encoding.ASCII.GetString(RawData);
                ReadXrefStream();
                return;
            }

            if (prevXrefOffset <= 0)
                return;
            if (prevXrefOffset > xrefOffset)
                xrefOffset = prevXrefOffset;
            ScanForObjects(prevXrefOffset);
        }

        private void ReadXrefStream()
        {
            PDFObject xrefObject = ReadIndirectObject(((PDFInteger)ParseObject(0)).GetInt());
            PDFStream xrefStream = xrefObject as PDFStream;
            if (xrefStream == null)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 83812090))));
            ProcessTrailer(xrefStream.StreamDict);
            xrefStream.Decompress();
            ParseXrefStream(xrefStream);
        }

        private void LoadObjectStreams()
        {
            Hashtable streams = (Hashtable)objectCache.Clone();
            objectCache = new Hashtable();
            IDictionaryEnumerator enumerator = streams.GetEnumerator();
            while (enumerator.MoveNext())
            {
                int streamNumber = (int)enumerator.Key;
                ObjectStreamBuilder builder = GetObjectStream(streamNumber);
                IsEncrypted = false;
                ArrayList objects = builder.ReadObjects(this);
                IsEncrypted = true;
                foreach (PDFObject streamObject in objects)
                    objectCache[streamObject.ObjectNumber] = streamObject;
            }
        }

        internal void BuildCrossRefTable()
        {
            CrossRefTable = new XRefTable(objectOffsets, generationNumbers, entryLoaded);
            if (documentIdObject == null)
                return;

            documentIdObject = ResolveObject(documentIdObject);
            PDFArray idArray = documentIdObject as PDFArray;
            if (idArray == null)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1257077015))));
            PDFObject firstId = (PDFObject)idArray.Items[0];
            PdfString2 idString = firstId as PdfString2;
            if (idString == null)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 116503919))));
            documentIdString = firstId;
            documentId = idString.StripMarkers();
        }

        private void ParseXrefStream(PDFStream xrefStream)
        {
            xrefStream.Stream.Position = 0;
            int indexCount = -1;
            try
            {
                int[] index;
                PDFObject indexObject = xrefStream.StreamDict.GetValue(new PDFName(string.Intern(StringDecryptor.Decrypt("", 1752642495))));
                if (indexObject != null)
                {
                    object[] indexItems = ((PDFArray)indexObject).GetItems().ToArray();
                    indexCount = indexItems.Length;
                    index = new int[indexCount];
                    for (int k = 0; k < indexCount; k++)
                        index[k] = ((PDFInteger)indexItems[k]).GetInt();
                }
                else
                {
                    index = new int[2];
                    index[1] = (int)objectCount;
                    indexCount = 2;
                }

                ArrayList widthItems = ((PDFArray)xrefStream.StreamDict.GetValue(XRefStream.IndexKey)).GetItems();
                int[] widths = new int[3];
                widths[0] = ((PDFInteger)widthItems[0]).GetInt();
                widths[1] = ((PDFInteger)widthItems[1]).GetInt();
                widths[2] = ((PDFInteger)widthItems[2]).GetInt();

                if (objectOffsets == null && objectCount > 0)
                {
                    objectOffsets = new ArrayList((int)objectCount);
                    generationNumbers = new ArrayList((int)objectCount);
                    entryLoaded = new ArrayList((int)objectCount);
                    freeObjects = new ArrayList((int)objectCount);
                    for (int n = 0; n < (int)objectCount; n++)
                    {
                        entryLoaded.Add(false);
                        objectOffsets.Add(-1L);
                        generationNumbers.Add(-1);
                    }
                }

                long lastObject = 0;
                int position = -1;
                while (lastObject < objectCount - 1 && position < indexCount - 2)
                {
                    int firstObject = index[++position];
                    int count = index[++position];
                    lastObject = firstObject + count - 1;
                    int objectNumber = firstObject;
                    for (int k = 0; k < count; k++, objectNumber++)
                    {
                        if (objectNumber >= objectCount)
                            continue;

                        int type = XRefStream.ReadField(widths[0], xrefStream.Stream);
                        switch (type)
                        {
                            case 0:
                                freeObjects.Add(objectNumber);
                                XRefStream.ReadField(widths[1], xrefStream.Stream);
                                XRefStream.ReadField(widths[2], xrefStream.Stream);
                                break;
                            case 1:
                                long objectOffset = XRefStream.ReadField(widths[1], xrefStream.Stream);
                                long generation = XRefStream.ReadField(widths[2], xrefStream.Stream);
                                if (freeObjects != null && !freeObjects.Contains(objectNumber) && !(bool)entryLoaded[objectNumber])
                                {
                                    objectOffsets[objectNumber] = objectOffset;
                                    generationNumbers[objectNumber] = generation;
                                    entryLoaded[objectNumber] = true;
                                }
                                break;
                            case 2:
                                int streamNumber = XRefStream.ReadField(widths[1], xrefStream.Stream);
                                if (objectCache == null)
                                    objectCache = new Hashtable();
                                if (!objectCache.ContainsKey(streamNumber))
                                    objectCache[streamNumber] = 0;
                                XRefStream.ReadField(widths[2], xrefStream.Stream);
                                break;
                            default:
                                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1584714185))));
                        }
                    }
                }

                if (prevXrefOffset > 0)
                {
                    if (prevXrefOffset > xrefOffset)
                        xrefOffset = prevXrefOffset;
                    ScanForObjects(prevXrefOffset);
                }
            }
            catch (InvalidCastException)
            {
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 114711160))));
            }
            catch (IndexOutOfRangeException)
            {
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1021482876))));
            }
        }

        private void ProcessTrailer(long offset)
        {
            ProcessTrailer(FindTrailerDictionary(offset));
        }

        private static long GetAvailableMemory()
        {
            try
            {
                PerformanceCounter counter = new PerformanceCounter(
                    string.Intern(StringDecryptor.Decrypt("", 2068673274)),
                    string.Intern(StringDecryptor.Decrypt("", 601047810)));
                return (long)counter.NextValue();
            }
            catch (Exception e)
            {
                throw new PDFException(e.Message);
            }
        }

        internal void ScanForObjects(long offset)
        {
            if (prevXrefOffset != -1L)
                prevXrefOffset = -1L;

            int start = (int)Math.Max(0L, offset - 50L);
            if (start >= BufferedInput.Length)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1150194854))));

            int length = (int)(lastScanOffset - offset);
            lastScanOffset = offset;
            if (length > 0)
                length += (int)offset - start;
            else if (offset - start + 570L > BufferedInput.Length - start)
                length = (int)(BufferedInput.Length - start);
            else
                length = (int)offset - start + 570;

            long available = 0;
            try
            {
                available = GetAvailableMemory();
            }
            catch
            {
                available = BufferedInput.Length;
            }

            int size = length <= available ? length : (int)available;
            byte[] buffer = new byte[size];
            BufferedInput.Position = start;
            BufferedInput.Read(buffer, 0, buffer.Length);
            Text = Encoding.ASCII.GetString(buffer);

            Regex hybridRegex = new Regex(string.Concat('/', TokenSeparator, string.Intern(StringDecryptor.Decrypt("", 153192858))));
            Regex tableRegex = new Regex(string.Intern(StringDecryptor.Decrypt("", 1200501395)));
            object[] streamParts = new object[]
            {
                '/',
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1305656619)),
                TokenSeparator,
                '/',
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 433734461))
            };
            Regex streamRegex = new Regex(string.Concat(streamParts));

            Match hybridMatch = hybridRegex.Match(Text);
            Match tableMatch = tableRegex.Match(Text);
            Match streamMatch = streamRegex.Match(Text);

            if (hybridMatch.Success)
            {
                int readSize = BufferedInput.Length - offset <= available ? (int)(BufferedInput.Length - offset) : (int)available;
                RawData = new byte[readSize];
                BufferedInput.Position = offset;
                BufferedInput.Read(RawData, 0, RawData.Length);
                Text = Encoding.ASCII.GetString(RawData);
                ReadXref(offset, true);
                return;
            }

            if (tableMatch.Success)
            {
                int readSize = BufferedInput.Length - start <= available ? (int)(BufferedInput.Length - start) : (int)available;
                RawData = new byte[readSize];
                BufferedInput.Position = start;
                BufferedInput.Read(RawData, 0, RawData.Length);
                Text = Encoding.ASCII.GetString(RawData);
                ReadXref(start + tableMatch.Groups[0].Index, false);
                return;
            }

            if (!streamMatch.Success)
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 815552024))));

            int streamSize = BufferedInput.Length - offset <= available ? (int)(BufferedInput.Length - offset) : (int)available;
            RawData = new byte[streamSize];
            BufferedInput.Position = offset;
            BufferedInput.Read(RawData, 0, streamSize);
            Text = Encoding.ASCII.GetString(RawData);
            ReadXrefStream();
        }

        public int InitializeSecurity(CstPDFDoc document)
        {
            if (encryptDictionary != null)
            {
                encryptDictionary = ResolveObject(encryptDictionary);
                document.originDocEncrypted = true;

                byte[] ownerEntry = null;
                byte[] userEntry = null;
                byte[] idBytes = null;
                long permissions = 0;
                PDFEncryptionLevel level = PDFEncryptionLevel.Level40Bit;

                if (encryptDictionary is PDFDictionary)
                {
                    PDFDictionary encryptDict = (PDFDictionary)encryptDictionary;
                    string keyText = "";

                    PdfString2 entry = (PdfString2)encryptDict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 1921462829)))];
                    if (entry.Bytes != null)
                    {
                        ownerEntry = entry.Bytes;
                    }
                    else
                    {
                        keyText = entry.StripMarkers();
                        keyText = PdfConverter.StringToCharCodes(keyText);
                        ownerEntry = PdfConverter.HexStringToBytes(keyText);
                    }

                    entry = (PdfString2)encryptDict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 1848928943)))];
                    if (entry.Bytes != null)
                    {
                        userEntry = entry.Bytes;
                    }
                    else
                    {
                        keyText = entry.StripMarkers();
                        keyText = PdfConverter.StringToCharCodes(keyText);
                        userEntry = PdfConverter.HexStringToBytes(keyText);
                    }

                    keyText = PdfConverter.StringToCharCodes(documentId);
                    idBytes = PdfConverter.HexStringToBytes(keyText);
                    if (documentIdString is PdfString2 && ((PdfString2)documentIdString).Bytes != null)
                        idBytes = ((PdfString2)documentIdString).Bytes;

                    PDFObject permissionObject = (PDFObject)encryptDict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 355230587)))];
                    if (permissionObject is PDFInteger)
                        permissions = ((PDFInteger)encryptDict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 1879213213)))]).GetInt();
                    else
                        permissions = Math.Abs(((PDFNumber)encryptDict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 2005148667)))]).AsLong());

                    int keyLength = 40;
                    PDFInteger lengthObject = (PDFInteger)encryptDict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("", 1848113771)))];
                    if (lengthObject != null)
                    {
                        keyLength = lengthObject.GetInt();
                        if (keyLength == 128)
                            level = PDFEncryptionLevel.Level128Bit;
                        else
                            level = PDFEncryptionLevel.Level40Bit;
                    }
                }

                Security = new PdfEncryptor(ownerEntry, userEntry, idBytes, level, (uint)permissions);
                string password = "";
                bool valid = true;
                Security.Authenticate(password);
                if (!Security.IsOwner)
                {
                    document.ValidatePassword(this, ref password, ref valid);
                    if (!valid)
                        return 1;
                }

                if (Security != null)
                {
                    document.security.Enabled = true;
                    document.security.Level = Security.EncryptionLevel;
                    document.security.OwnerPassword = Security.ownerPassword;
                    document.security.UserPassword = Security.userPassword;
                    document.security.UserPermissions = Security.Permissions;
                    if (!Security.IsOwner)
                    {
                        document.security.allowAssembleDoc = Security.CanAssembleDocument;
                        document.security.allowCommenting = Security.CanComment;
                        document.security.allowModifyDoc = Security.CanModifyDocument;
                    }
                }
            }

            if (objectCache != null)
                LoadObjectStreams();
            return 0;
        }

        internal PDFObject ResolveObject(PDFObject value)
        {
            PDFObject result = value;
            if (value is XRefEntry)
                return LoadObject(value.OriginalObjNo);

            return result;
        }

        internal PDFObject GetObject(int objectNumber)
        {
            PDFObject returnResult = null;

            if (objectCache != null && objectCache.ContainsKey(objectNumber))
            {
                returnResult = (PDFObject)objectCache[objectNumber];
                return returnResult;
            }

            if (Text.Length < 1)
                return new NullObject();

            returnResult = ReadIndirectObject(objectNumber);
            XRefEntry reference = returnResult as XRefEntry;
            if (reference != null)
                returnResult = LoadObject(reference.OriginalObjNo);
            return returnResult;
        }

        internal PDFObject LoadObject(int objectNumber)
        {
            PDFObject returnValue = null;

            if (objectCache != null && objectCache.ContainsKey(objectNumber))
            {
                returnValue = (PDFObject)objectCache[objectNumber];
                return returnValue;
            }

            long length = GetObjectOffset(objectNumber);
            if (length < 1)
                return new NullObject();

            long start = Math.Max(0L, long.Parse(CrossRefTable.Offsets[objectNumber].ToString(), CultureInfo.InvariantCulture) - 10L);
            long size = Math.Min(long.Parse(CrossRefTable.Offsets[objectNumber].ToString(), CultureInfo.InvariantCulture) - start + length + 20L, BufferedInput.Length);
            RawData = new byte[size];
            BufferedInput.Position = Math.Max(0L, start);
            BufferedInput.Read(RawData, 0, RawData.Length);
            Text = Encoding.ASCII.GetString(RawData, 0, RawData.Length);

            returnValue = ReadIndirectObject(objectNumber);
            XRefEntry reference = returnValue as XRefEntry;
            if (reference != null)
                returnValue = LoadObject(reference.OriginalObjNo);
            return returnValue;
        }

        private ObjectStreamBuilder GetObjectStream(int objectNumber)
        {
            PDFStream objstm;
            PDFObject objectCountValue;
            ObjectStreamBuilder returnObject;

            try
            {
                objstm = (PDFStream)LoadObject(objectNumber);
                objstm.Decompress();

                objectCountValue = objstm.StreamDict.GetValue(new PDFName(string.Intern("N")));
                objectCountValue = ResolveObject(objectCountValue);
                returnObject = new ObjectStreamBuilder(objstm, ((PDFInteger)objectCountValue).GetInt());
            }
            catch
            {
                throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("", 1523662429))));
            }
            return returnObject;
        }

        protected long GetObjectOffset(int objectNumber)
        {
            int objstmIndex = -1;
            long returnVal;

            try
            {
                if (objectNumber <= CrossRefTable.SortedOffsets.Length)
                {
                    objstmIndex = Array.BinarySearch<long>(CrossRefTable.SortedOffsets, long.Parse(CrossRefTable.Offsets[objectNumber].ToString(), CultureInfo.InvariantCulture));
                    if (objstmIndex == CrossRefTable.SortedOffsets.Length - 1)
                    {
                        returnVal = xrefOffset - CrossRefTable.SortedOffsets[objstmIndex];
                    }
                    else
                    {
                        returnVal = CrossRefTable.SortedOffsets[objstmIndex + 1] - CrossRefTable.SortedOffsets[objstmIndex];
                    }
                }
                else
                {
                    returnVal = 0;
                }
            }
            catch (IndexOutOfRangeException e)
            {
                throw new PDFException(e.Message + string.Intern("TESTOBJ.PDF Caused a error"));
            }
            return returnVal;
        }

        internal PDFObject ReadIndirectObject(int objectNumber)
        {
            int current = -2;
            Match header = objectHeaderRegex.Match(Text);

            while (current != objectNumber && header.Success)
            {
                current = int.Parse(header.Groups[1].Value, CultureInfo.InvariantCulture);
                if (current == objectNumber)
                {
                    CurrentGeneration = int.Parse(header.Groups[2].Value, CultureInfo.InvariantCulture);
                    CurrentObjectNumber = objectNumber;
                    int start = header.Groups[3].Index + header.Groups[3].Length;
                    Text = Text.Substring(start);
                    byte[] cache = new byte[RawData.Length - start];
                    for (int n = 0; n < cache.Length; n++)
                        cache[n] = RawData[n + start];
                    RawData = cache;

                    PDFObject returnResult = ParseObject(0);
                    returnResult.GenerationNumber = CurrentGeneration;
                    returnResult.ObjectNumber = objectNumber;
                    returnResult.OriginalObjNo = objectNumber;
                    return returnResult;
                }
                header = header.NextMatch();
            }
            return new NullObject();
        }

        internal void Close() // close file and various streams
        {
            BufferedInput.Close();
            if (SourceStream != null)
                SourceStream.Close();

            RawData = null;
            objectOffsets = null;
            entryLoaded = null;
            RootCatalog = null;
            CrossRefTable = null;
            encryptDictionary = null;
            InfoDictionary = null;
        }

        static PdfReader2()
        {
            Whitespace = string.Intern("KCD");
            TokenSeparator = string.Intern("/") + Whitespace + string.Intern(" ");

            string[] startXrefParts = new string[]
            {
                string.Intern(StringDecryptor.Decrypt("", 1442187617)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 2079511073)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1923028385))
            };
            startXrefRegex = new Regex(string.Concat(startXrefParts), RegexOptions.IgnoreCase | RegexOptions.RightToLeft);

            string[] xrefParts = new string[]
            {
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 283885170)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 786957037)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 815351053)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1778953688)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1898500570)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 420963785)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1783464971))
            };
            xrefRegex = new Regex(string.Concat(xrefParts), RegexOptions.IgnoreCase);

            trailerRegex = new Regex(
                string.Intern(StringDecryptor.Decrypt("", 250668971)) + TokenSeparator +
                string.Intern(StringDecryptor.Decrypt("", 1591469658)) + TokenSeparator);

            rootRegex = new Regex(TokenSeparator + string.Intern("/Root") + TokenSeparator);

            string[] trailerStartParts = new string[]
            {
                string.Intern(StringDecryptor.Decrypt("", 2106492043)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 271234444)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1527648131)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1221751589)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 184583752)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1880898233)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 429207428))
            };
            trailerStartRegex = new Regex(string.Concat(trailerStartParts), RegexOptions.IgnoreCase);

            objectNumberRegex = new Regex(string.Intern("[0-9]+") + TokenSeparator);

            object[] tokenParts = new object[]
            {
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1576462273)),
                '[',
                string.Intern(StringDecryptor.Decrypt("", 1178532174)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1066512361)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 357632019)),
                ']',
                string.Intern(StringDecryptor.Decrypt("", 416200024)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1560915129)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 691430938)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1932078629)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 189178298)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 805362526)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 718662074)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1480402927)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 86009554)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1060526617)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1916901517)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 2103668475)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1721263497)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1061156734)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 200971)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1518724813)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1449484472)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1879712720)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1669675295)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 989748450)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 350378839)),
                TokenSeparator
            };
            tokenRegex = new Regex(string.Concat(tokenParts), RegexOptions.Compiled);

            string[] headerParts = new string[]
            {
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1681118592)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 2109664878)),
                TokenSeparator,
                string.Intern(StringDecryptor.Decrypt("", 1990960363))
            };
            objectHeaderRegex = new Regex(string.Concat(headerParts), RegexOptions.IgnoreCase);

            endStreamRegex = new Regex(string.Intern("endstream ") + TokenSeparator, RegexOptions.IgnoreCase);
        }

        private class ParseMarker : PDFObject
        {
            public int Code;

            public ParseMarker(int code)
            {
                Code = code;
            }

            public override PDFObject Clone()
            {
                return null;
            }
        }
    }
}
