/*
 * Declares reader classes that only pass a file path or stream to their base constructors and add
 * no behaviour.
 */
using System.IO;

namespace Obretec.PDFOneCreate
{
	internal class PdfReader : PdfFileReader
	{

		public PdfReader(string filePath):base(filePath)
		{

		}

		public PdfReader(Stream stream):base(stream)
		{
		}
	}

	internal class PdfFileReader : PdfReader2
	{
		public PdfFileReader(string inputFile):base(inputFile)
		{
		}

		public PdfFileReader(Stream stream):base(stream)
		{
		}
	}

}
