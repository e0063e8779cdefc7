/*
 * Reader type with no members of its own; it forwards an optional file name or stream to
 * PdfWriterBase.
 */
using System;

namespace Obretec.PDFOneCreate
{
    internal class PdfFileReader2 : PdfWriterBase
    {
        public PdfFileReader2() { }

        public PdfFileReader2(String fileName)
            : base(fileName)
        {
        }

        public PdfFileReader2(System.IO.Stream stream)
            : base(stream)
        {
        }
    }
}
