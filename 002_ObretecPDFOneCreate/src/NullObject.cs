/*
 * Represents the PDF null value, written as a space followed by the keyword null, and lets callers
 * treat a C# null and this object the same way.
 */
using System;

namespace Obretec.PDFOneCreate
{
    internal class NullObject : PDFObject
    {
        public NullObject()
        {}

        public static bool IsNullOrNullObject(
            object value)
        {
            // True both for a missing reference and for an explicit null object, so callers need
            // only one check.
            return ((value == null) || (value is NullObject));
        }

        public override int Write(
            PdfWriter writer)
        {
            string buffer = ' '.ToString() + System.String.Intern(@"null");
            try
            {
                writer.Writer.Write(
                    PdfConverter.StringToBytes(buffer));
            }
            catch (System.IO.IOException e)
            {
                throw new PDFException(e.Message);
            }
            // Returns 5, the length of the written text including the leading space.
            return buffer.Length;
        }

        public override PDFObject Clone()
        {
            return new NullObject();
        }
    }
}
