namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Provides the display option for formatting text 
	/// </summary>
	public class PDFTextFormatter
	{
		#region Constructors
		/// <summary>
		/// Constructore to create an instance of PDFTextFormatter class
		/// </summary>
		public PDFTextFormatter()
		{	
			wrap = true;
			firstLinePosition = 0;
			justifyLastLine = false;			
		}
		#endregion

		#region Public Properties

		/// <summary>
		/// A PDFAlignment value that specifies where the text must be displayed horizontally within a block
		/// </summary>
		public PDFAlignment Alignment
		{
			get
			{
				return align;
			}
			set
			{
				align = value;
			}
		}

		/// <summary>
		/// A single-precision floating-point value that specifies
		/// the extra space that needs to be added between the second and successive
		/// lines of text
		/// </summary>
		public float FirstLinePosition
		{
			get
			{
				return firstLinePosition;
			}
			set
			{
				firstLinePosition = value;
			}
		}

		/// <summary>
		/// A boolean value that specifies whether the text needs to wrap
		/// if the string length is more than the available length
		/// </summary>
		public bool Wrap
		{
			get
			{
				return wrap;
			}
			set
			{
				wrap = value;
			}
		}

		/// <summary>
		/// A boolean value that specifies whether the last line of the wrapped text needs to
		/// be justified when the horizaontal alignment is set to PDFAlignment.Justify
		/// </summary>
		public bool JustifyLastLine
		{
			get
			{
				return justifyLastLine;
			}
			set
			{
				justifyLastLine = value;
			}
		}
		#endregion
		
		#region Internal / Private / Protected Members
		private PDFAlignment align;

		private bool wrap;

		private float firstLinePosition;

		private bool justifyLastLine;

		#endregion
	}
}
