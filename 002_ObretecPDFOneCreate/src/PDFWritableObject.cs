namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Base class for all objects
	/// </summary>
	abstract class PDFWritableObject
	{
		internal abstract int Write(PdfWriter writer);
	}
}
