/*
 * Delegates everything to one wrapped dictionary and takes its object and original numbers, so the
 * catalog and dictionary share one identity.
 */
using System;

namespace Obretec.PDFOneCreate
{
    [Serializable]
	internal class PDFCatalog : PDFObject
	{
        private PDFDictionary catalogDict;

        public PDFCatalog(PDFDictionary dict)
        {
            catalogDict = dict;
            ObjectNumber = dict.ObjectNumber;
            OriginalObjNo = dict.OriginalObjNo;
        }

        public PDFDictionary Dict
        {
            get { return catalogDict; }
        }

        public override int Write(PdfWriter writer)
        {
            return catalogDict.Write(writer);
        }

        public override PDFObject Clone()
        {
            // The clone wraps a cloned dictionary, so its numbers come from that copy rather than
            // from this catalog.
            PDFCatalog clone = new PDFCatalog((PDFDictionary)(Dict.Clone()));
            return clone;
        }
    }
}
