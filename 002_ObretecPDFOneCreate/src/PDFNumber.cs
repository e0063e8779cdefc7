/*
 * Holds an integer PDF number as a long and writes it as a space followed by its decimal digits.
 */
namespace Obretec.PDFOneCreate
{
    internal class PDFNumber : PDFObject
    {
        long longValue;

        public PDFNumber(
            long longVal)
        {
            longValue = longVal;
        }

        public int AsInt()
        {
            // In an unchecked context, values outside the int range wrap: 4294967296 becomes 0.
            return (int) longValue;
        }

        public long AsLong()
        {
            return longValue;
        }

        public float AsFloat()
        {
            return (float) longValue;
        }

        public override int Write(
            PdfWriter writer)
        {
            // Invariant culture keeps locale separators out of the output, so -42 is written as "
            // -42".
            string buffer = ' '.ToString() + longValue.ToString(
                System.Globalization.CultureInfo.InvariantCulture);

            try
            {
                writer.Writer.Write(
                    PdfConverter.StringToBytes(buffer));
            }
            catch (System.IO.IOException e)
            {
                throw new PDFException(e.Message);
            }
            // The returned length is the digit count plus one for the leading space.
            return buffer.Length;
        }

        public override PDFObject Clone()
        {
            return new PDFNumber(longValue);
        }
    }
}
