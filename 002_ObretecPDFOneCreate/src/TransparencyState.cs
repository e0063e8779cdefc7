/*
 * Holds a pen and brush alpha pair as a PDF ExtGState dictionary that is written as its own
 * object. AssignObjectNumber must run before WriteObject, because WriteObject records the assigned
 * number in the cross-reference table.
 */
using System;
using System.Collections;

namespace Obretec.PDFOneCreate
{
	internal class TransparencyState
	{
		short alphaPen;
		short alphaBrush;
		internal PDFDictionary stateDictionary;
		internal TransparencyState(byte alphaPen, byte alphaBrush)
		{
			this.alphaPen = alphaPen;
			this.alphaBrush = alphaBrush;
			Hashtable gsStates = new Hashtable();
			gsStates[new PDFName("Type")]= new PDFName("ExtGState");
			// CA sets stroking alpha and ca sets fill alpha, scaled from 0–255 to 0–1; e.g. 128
			// gives about 0.502.
			gsStates[new PDFName("CA")] = new PDFReal(alphaPen/(float)255);
			gsStates[new PDFName("ca")] = new PDFReal(alphaBrush/(float)255);
			stateDictionary = new PDFDictionary(gsStates);


		}

		internal short PenAlpha
		{
			set{ alphaPen = value; }
			get{ return alphaPen; }
		}

		internal short BrushAlpha
		{
			set{ alphaBrush = value; }
			get{ return alphaBrush; }
		}

		public override bool Equals(object obj)
		{
			// Equality rests only on the hash, so any object whose hash matches counts as equal.
			return ( obj.GetHashCode() == this.GetHashCode() );

		}

		public override int GetHashCode()
		{
			// Brush values stay below 1000, so each byte pair gets a distinct value, e.g. pen 255
			// and brush 128 give 255128.
			return ((alphaPen*1000) + alphaBrush);
		}

		public void AssignObjectNumber(PDFDocument doc)
		{
			stateDictionary.ObjectNumber = doc.GetNewObjNo(doc, stateDictionary.OriginalObjNo);
		}

		public int WriteObject(PDFDocument doc)
		{
			doc.AddToCrossRefTable(doc.bytesWritten,stateDictionary.ObjectNumber);
			return doc.writer.WriteObject(stateDictionary);
		}
	}


}
