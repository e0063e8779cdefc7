/*
 * An indirect reference to another PDF object, written as a space and its object number, a space,
 * a fixed text and then " R". Equality and hashing use the object number alone.
 */
using System;

namespace Obretec.PDFOneCreate
{
    internal class XRefEntry : PDFObject
    {
        public XRefEntry(
            int objNumber,
            int genNumber)
        {
            this.objNumber = objNumber;
            this.genNumber = genNumber;
        }

        public XRefEntry(
            int objNumber,
            int genNumber, 
            int originalObjNo)
        {
            this.objNumber = objNumber;
            this.genNumber = genNumber;
            // The two-argument constructor leaves originalObjNo unset.
            this.originalObjNo = originalObjNo;
        }

        public override int Write(
            PdfWriter writer)
        {
            int length = 0;
            System.IO.BinaryWriter myWriter = writer.Writer;
            string buffer = ' '.ToString() + ObjectNumber.ToString(
                System.Globalization.CultureInfo.InvariantCulture);

            try
            {
                myWriter.Write(PdfConverter.StringToBytes(buffer));
                length += buffer.Length;
                myWriter.Write((byte) ' ');
                length++;
                // The middle part is a fixed string rather than genNumber, so every reference gets
                // the same second value.
                buffer = System.String.Intern(StringDecoder.StringDecryptor.Decrypt(@"", 1822904568));
                myWriter.Write(PdfConverter.StringToBytes(buffer));
                length += buffer.Length;
                myWriter.Write(PdfConverter.StringToBytes(
                    ' '.ToString() + System.String.Intern(@"R")));
            }
            catch (System.IO.IOException e)
            {
                throw new PDFException(e.Message);
            }

            // Adds 2 for " R"; for object 12 and a one-character middle text, 3 + 1 + 1 + 2 = 7.
            return (length + 2);
        }

        public override PDFObject Clone()
        {
            XRefEntry ret = new XRefEntry(
                ObjectNumber, GenerationNumber, originalObjNo);

            ret.OriginalObjNo = originalObjNo;
            return ret;
        }

        public override bool Equals(
            object obj)
        {
            PDFObject p = obj as PDFObject;
            // Any PDFObject with the same object number counts as equal, whatever its type or
            // generation.
            return ((p != null) && (p.ObjectNumber == ObjectNumber));
        }

        public override int GetHashCode()
        {
            // Hashes only the object number, in line with Equals ignoring the generation.
            return objNumber.GetHashCode();
        }
    }

}
