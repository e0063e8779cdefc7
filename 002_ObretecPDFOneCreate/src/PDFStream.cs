/*
 * Keeps a PDF stream's bytes in memory along with its dictionary, and writes them out as the
 * dictionary, the stream keyword, the bytes and endstream. When the writer has an active
 * encryption state, the bytes are encrypted on the way out. The filters are taken from the
 * dictionary's Filter entry at construction. Decompress runs them in order, replacing the
 * in-memory data step by step, and then drops the Filter entry. Clone copies only the bytes and
 * the dictionary.
 */
using System;
using System.IO;
using System.Collections;

namespace Obretec.PDFOneCreate
{
    [Serializable]
    internal class PDFStream : PDFObject
    {
        private Stream stream;
        /// <summary>
        /// Either a single filter name or an array of names; null means there is nothing to decode.
        /// </summary>
        internal PDFObject filters;
        /// <summary>
        /// Both constructors leave this null; DecompressByName reads it to find predictor
        /// parameters.
        /// </summary>
        internal PDFObject decodeParms;
        private PDFDictionary streamDict;

        public PDFStream()
        {
            streamDict = new PDFDictionary(new Hashtable());
            stream = new MemoryStream();
            filters = null;
            decodeParms = null;
        }

        internal PDFStream(
            PDFDictionary d,
            byte[] byteArray)
        {
            // Keeps a clone of d as this stream's dictionary, while the Filter lookup below still
            // reads d itself.
            StreamDict = (PDFDictionary) d.Clone();
            try
            {
                stream = new MemoryStream();
                // A null byte array gives an empty stream instead of failing.
                if (byteArray != null)
                    stream.Write(byteArray, 0, byteArray.Length);
                decodeParms = null;
                PDFName myName = new PDFName(System.String.Intern(@"Filter"));
                
                // Without a Filter entry, filters stays null and Decompress returns at once.
                if(d.dict.ContainsKey(myName))
                    filters = (PDFObject) d.dict[myName];
            }
            catch (System.IO.IOException e)
            {
                throw new PDFException(e.Message);
            }
        }

        public MemoryStream Stream
        {
            get
            {
                // The cast succeeds only while the held stream is a MemoryStream.
                return (MemoryStream) stream;
            }
            set
            {
                stream = value;
            }
        }

        internal PDFDictionary StreamDict
        {
            get
            {
                return streamDict;
            }
            set
            {
                streamDict = value;
            }
        }

        public override int Write(
            PdfWriter writer)
        {
            int length = 0;
            System.IO.BinaryWriter myWriter = writer.Writer;
            byte[] streamBuffer;

            // Length is set from the current data just before the dictionary is written, so it
            // reflects any decoding done earlier.
            streamDict.dict[new PDFName(System.String.Intern(
                @"Length"))] = new PDFNumber(stream.Length);

            length = streamDict.Write(writer);

            try
            {
                myWriter.Write(PdfConverter.StringToBytes(System.String.Intern("stream\n")));
                // 7 is the length of "stream\n".
                length += 7;
                length += (int) stream.Length;
                stream.Position = 0;

                if (stream.Length != 0)
                {
                    // Encrypted data is produced by passing the writer's last object number and 0
                    // to EncryptObject; otherwise the bytes are copied out unchanged.
                    if ((writer.EncryptionState != null) && writer.IsEncrypted)
                    {
                        streamBuffer = new byte[stream.Length];
                        stream.Position = 0;
                        stream.Read(streamBuffer, 0, (int)stream.Length);
                        streamBuffer = writer.EncryptionState.EncryptObject(
                            streamBuffer, writer.LastObjectNumber, 0);
                    }
                    else
                    {
                        streamBuffer = new byte[stream.Length];
                        stream.Position = 0;
                        stream.Read(streamBuffer, 0, (int)stream.Length);
                    }
                    // Writes stream.Length bytes from the buffer, and nothing at all for an empty
                    // stream.
                    myWriter.Write(streamBuffer, 0, (int)stream.Length);
                }

                // Leaves the stream at its start once its data has been written.
                stream.Position = 0;
                myWriter.Write(PdfConverter.StringToBytes(System.String.Intern("\nendstream\n")));
            }
            catch (IOException e)
            {
                throw new PDFException(e.Message);
            }

            // 11 counts "\nendstream\n"; a 20-byte dictionary with 100 data bytes gives 20 + 7 +
            // 100 + 11 = 138.
            return length + 11;
        }

        /// <summary>
        /// Replaces the data with the output of one filter. Each branch compares filterName with
        /// two strings and calls one decoder. Any name that matches none of them throws
        /// PDFException. i is the filter's position in an array of filters and selects its
        /// parameters; a single filter passes -1.
        /// </summary>
        private void DecompressByName(
            string filterName, int i)
        {
            if (System.String.Intern(StringDecoder.StringDecryptor.Decrypt(@"", 293973225)).Equals(filterName) ||
                System.String.Intern(StringDecoder.StringDecryptor.Decrypt(@"", 579428757)).Equals(filterName))
            {
                // Decompresses in place. Predictor parameters are applied afterwards: from a
                // parameter array, only the entry at i is used, and only when it is a dictionary.
                PdfStreamCompressor.DecompressStream(stream, stream);
                if (decodeParms is PDFArray)
                {
                    PDFObject filterParms = (PDFObject) ((PDFArray) decodeParms).GetItems()[i];
                    if (filterParms is PDFDictionary)
                        stream = PdfStreamCompressor.ApplyPngPredictor(stream, (PDFDictionary) filterParms);
                }
                else if (decodeParms is PDFDictionary)
                {
                    stream = PdfStreamCompressor.ApplyPngPredictor(
                        stream, (PDFDictionary) decodeParms);
                }
                return;
            }

            if (System.String.Intern(StringDecoder.StringDecryptor.Decrypt(@"", 822438962)).Equals(filterName) ||
                System.String.Intern(StringDecoder.StringDecryptor.Decrypt(@"", 1706968197)).Equals(filterName))
            {
                // The old stream becomes the decoder's input and a fresh stream receives the
                // output; the next two branches follow the same pattern.
                Stream encoded = stream;
                stream = new MemoryStream();
                AsciiHexCodec.DecodeHex(encoded, stream);
                return;
            }

            if (System.String.Intern(StringDecoder.StringDecryptor.Decrypt(@"", 1359262918)).Equals(filterName) ||
                System.String.Intern(StringDecoder.StringDecryptor.Decrypt(@"", 1213082257)).Equals(filterName))
            {
                Stream encoded = stream;
                stream = new MemoryStream();
                Ascii85Codec.Decode(encoded, stream);
                return;
            }

            if (System.String.Intern(StringDecoder.StringDecryptor.Decrypt(@"", 1773490146)).Equals(filterName) ||
                System.String.Intern(StringDecoder.StringDecryptor.Decrypt(@"", 141452740)).Equals(filterName))
            {
                Stream encoded = stream;
                stream = new MemoryStream();
                RunLengthCodec.Decode(encoded, stream);
                return;
            }

            if (!System.String.Intern(StringDecoder.StringDecryptor.Decrypt(@"", 1114629289)).Equals(filterName))
                throw new PDFException(filterName + 
                    PdfConstants.ResourceStore.GetString(System.String.Intern(@" filter decoding is not supported.")));

            // The decoder closes its output, so the data is copied to a new stream.
            MemoryStream decoded = new MemoryStream();
            LzwCodec.Decompress(stream, decoded);
            byte[] data = decoded.ToArray();
            stream = new MemoryStream();
            stream.Write(data, 0, data.Length);
        }

        /// <summary>
        /// Decodes through every filter in turn, removes Filter from the dictionary and sets
        /// filters to null, so a second call does nothing. In the array case, any failure,
        /// including an entry that is not a name, becomes one PDFException with a generic message.
        /// </summary>
        public void Decompress()
        {
            int i;
            if (filters == null)
                return;
            else
            {
                if ((filters is PDFArray))
                {
                    try
                    {
                        ArrayList filterList = ((PDFArray) filters).GetItems();

                        i = 0;
                        IEnumerator myEnumerator = filterList.GetEnumerator();
                        while (myEnumerator.MoveNext())
                        {
                            PDFName name = (PDFName) myEnumerator.Current;
                            string filterName = name.GetString();

                            // i counts positions, so the second filter in the array reads decode
                            // parameters at index 1.
                            DecompressByName(filterName, i++);
                        }
                        streamDict.dict.Remove(new PDFName(System.String.Intern(@"Filter")));
                    }
                    catch
                    {
                        throw new PDFException(PdfConstants.ResourceStore.GetString(
                            System.String.Intern(@"Parameters are being changed")));
                    }
                    filters = null;
                }
                else
                {
                    // A Filter value that is neither an array nor a name throws.
                    if (filters is PDFName)
                    {
                        string filterName = ((PDFName)filters).GetString();
                        DecompressByName(filterName, -1);
                        streamDict.dict.Remove(new PDFName(System.String.Intern(@"Filter")));
                        filters = null;
                    }
                    else
                        throw new PDFException(PdfConstants.ResourceStore.GetString(
                            System.String.Intern(StringDecoder.StringDecryptor.Decrypt(@"", 384207596))));
                }
            }
        }

        public override PDFObject Clone()
        {
            // The clone keeps filters and decodeParms null, so Decompress on it does nothing.
            PDFStream ret = new PDFStream();

            // GetBuffer can be longer than the data, so only Stream.Length bytes are copied.
            ret.Stream.Write(Stream.GetBuffer(), 0, (int) Stream.Length);
            ret.StreamDict = (PDFDictionary) StreamDict.Clone();
            return ret;
        }
    }
}
