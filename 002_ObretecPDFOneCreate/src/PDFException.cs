/*
 * The library's exception. Its constants are the keys of the library's messages, looked up in
 * PdfConstants.ResourceStore (whose base name is hidden, so the lookups find no text here).
 */
using System;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Represents an error raised by the PDF library
	/// </summary>
	[Serializable()]
	public class PDFException : Exception
	{
		internal const string InvalidDestObject = "InvalidDestObject";
		internal const string DocObjMapNull = "DocObjMapNull";

		/// <summary>
		/// Constructs a PDFException with the specified message
		/// </summary>
		/// <param name="message">Message of the exception</param>
		public PDFException(string message) : base(message)
		{
		}
	}

	internal class PDFExceptionMsg
	{
		internal const string SecurityViolationException = "The document's security settings do not allow this operation.";
		internal const string LineBreakInText = "The text holds a line break, which WriteText does not write; write each line on its own.";
		internal const string TrailerNotFound = "The file ends before a trailer dictionary.";
	}

	internal class PDFFontRepository
	{
		// Subset fonts are named with a six-letter tag and a plus sign before the base font name.
		internal const string SUBSET_PREFIX = "SUBSET+";
	}
}
