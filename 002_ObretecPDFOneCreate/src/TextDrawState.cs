/*
 * Holds, as plain fields, the settings for drawing one string: text, bounds, font, formatter,
 * unit, pen, brush, line spacing and target page. A new instance starts with empty text and points
 * as the unit, and sets the font, formatter, pen, brush and page to null.
 */
using System.Drawing;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Contains params for printing a string
	/// </summary>
	internal class TextDrawState
	{
		/// <summary>
		/// Constructor
		/// </summary>
		public TextDrawState()
		{
			Text = "";
			Font = null;
			Bounds = new RectangleF();
			Formatter = null;
			Unit = PDFMeasurementUnit.Points;
			OutlinePen = null;
			FillBrush = null;
			LineSpacing = 0;
			Page = null; 
		}

		internal string Text;

		internal RectangleF	Bounds;

		internal PDFFont Font;

		internal PDFTextFormatter Formatter;

		internal PDFMeasurementUnit	Unit;

		internal Pen OutlinePen;

		internal SolidBrush	FillBrush;

		internal float LineSpacing;

		internal PDFPage Page;
	}
}
