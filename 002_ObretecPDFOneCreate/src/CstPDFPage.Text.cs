/*
 * Keeps a per-page list of images in which identical images are stored once, and draws formatted
 * text straight into the page's own content stream. Callers adding an image get back its list
 * index and should use the instance returned through the reference.
 */
using System;
using System.IO;
using System.Drawing;
using System.Drawing.Imaging;
using System.Collections;
using MCSD = Microsoft.Win32.SafeHandles;

namespace Obretec.PDFOneCreate
{
    public abstract partial class CstPDFPage : PDFNode
    {   
        /// <summary>
        /// Finds a match with IsSameImage or appends the image, and returns its index. For example,
        /// with three stored images and no match, Add returns 3.
        /// </summary>
        internal int FindOrAddItem(ref PDFImage image)
        {
			// If the item collection is null, create a new one       
			if (AnnotationRefs == null)
				AnnotationRefs = new ArrayList();

			// Initially, index of the item is set to -1
			int ret = -1;

			// Item retrieved from the collection
			PDFImage item = null;

			// Get the page object
			PDFPage page = (PDFPage)this;

            // Loop to find an identical item in the collection
            int i;
            for (i = 0; i < AnnotationRefs.Count; i++)
            {
				// Retrieve the current item
				item = (PDFImage)AnnotationRefs[i];
                // Compare the item with the given image
                bool isSame = IsSameImage(image, item);
                // Breaking early leaves i below Count and item holding the match, which the check
                // after the loop relies on.
                if (isSame)
                    break;
            }

			// Check whether an identical item was found
			if (i < AnnotationRefs.Count)
			{
				// Reuse the existing item
				ret = i;
				// The caller's reference is swapped for the stored instance, so later work uses
				// the one kept in the list.
				image = item;
			}
			else
				// Add the new item to the collection
				ret = page.AnnotationRefs.Add(image);

			// Return the index of the item
			return ret; 
        }
		internal void DrawText(String text, RectangleF rect
			, PDFFont font, PDFTextFormatter formatter,
			PDFMeasurementUnit unit , Pen pen, SolidBrush brush)
		{
			// Writes into the page's own ContentStream.Stream rather than a caller-supplied
			// stream.
			DrawFormattedText(text, rect, font, formatter,
				unit, pen, brush, 0, ContentStream.Stream);
		}
	}
}
