/*
 * Turns a System.Drawing font into the PDF objects that describe it and writes them into a
 * PDFDocument. The ANSICharacters flag picks a simple TrueType font with WinAnsiEncoding and a
 * Widths array, or a composite font with a descendant font dictionary and a ToUnicode CMap stream.
 * The font file can also be embedded. The constructor builds only the type and subtype entries and
 * the fontUtil helper. AssignObjectNumbers builds everything else and numbers it from
 * pdfDocument.objectRun, so it must run before WriteObjects, which writes the objects and records
 * their offsets in the cross-reference table.
 */
using System;
using System.Collections;
using System.Text;
using System.Drawing;
using System.IO;

namespace Obretec.PDFOneCreate
{
    [Serializable()]
    class PDFTrueTypeFont : PDFFontBase
    {
        /// <summary>
        /// Built by fontUtil in AssignObjectNumbers and null before then.
        /// </summary>
        internal PDFDictionary fontDescriptor;
        /// <summary>
        /// Set only in composite mode; WriteObjects skips it when null.
        /// </summary>
        internal PDFStream toUnicode;
        /// <summary>
        /// Set only in composite mode. It holds the descriptor reference and the CIDSystemInfo
        /// entry.
        /// </summary>
        internal PDFDictionary descendantFonts;
        internal PdfFontBase fontUtil;
        /// <summary>
        /// A clone, so later changes to the caller's Font object do not reach this font.
        /// </summary>
        internal Font ttFont;
        /// <summary>
        /// Set only when embedType is not None, and then placed in the descriptor under FontFile2.
        /// </summary>
        internal PDFStream embeddedStream;
        internal bool ANSICharacters;
        internal PDFFontEmbedType embedType;

        /// <summary>
        /// Adds entries to the existing FontDict, so the type and subtype set in the constructor
        /// stay. The BaseFont name is Font.Name with every "MT" removed, plus Bold and Italic
        /// suffixes. For example, "ArialMT" in bold italic becomes "ArialBoldItalic".
        /// </summary>
        private void InitFontDict()
        {
            if (FontDict == null) 
            { 
                FontDict = new PDFDictionary(new Hashtable()); 
            }

            Hashtable dictEntries = FontDict.dict;
            string myFontBaseName = ttFont.Name.Replace("MT", "");
            if (ttFont.Bold == true)
            {
                myFontBaseName += "Bold";
            }

            if (ttFont.Italic == true)
            {
                myFontBaseName += "Italic";
            }

            dictEntries[new PDFName(String.Intern("BaseFont"))] = new PDFName(myFontBaseName);
            dictEntries[new PDFName(String.Intern("Name"))] = new PDFName(fontUtil.GetBaseFontName());

            if(ANSICharacters != false)
            {
                dictEntries[new PDFName(String.Intern("Encoding"))] = new PDFName(String.Intern("WinAnsiEncoding"));
            }
            else
            {
                dictEntries[new PDFName(String.Intern("Encoding"))] = new PDFName(String.Intern("Identity-H").ToString().Replace(String.Intern("UnreadableString4"), String.Intern("UnreadableString5")));
            }

            // Only simple fonts get a Widths array. SetWidths has to run before GetWidths reads
            // the values.
            if (ANSICharacters != false)
            {
                ArrayList myWidths = new ArrayList();
                int[] widths = null;
                fontUtil.SetWidths();
                widths = fontUtil.GetWidths();
                for (int i = 0; i < widths.Length; i++) 
                { 
                    myWidths.Add(new PDFInteger(widths[i])); 
                }

                dictEntries[new PDFName(String.Intern("Widths"))] = new PDFArray(myWidths);
                dictEntries[new PDFName(String.Intern("FirstChar"))] = new PDFInteger(fontUtil.XHeight);
                dictEntries[new PDFName(String.Intern("LastChar"))] = new PDFInteger(fontUtil.MaxWidth);
            }
        }

        private void InitFontDescriptor()
        {
            // fontUtil builds the whole descriptor; this class only adds the FontFile2 link later.
            fontDescriptor = fontUtil.GetFontDescriptorDict();
        }

        /// <summary>
        /// Composite mode only. It fetches the descendant dictionary and the ToUnicode CMap from
        /// fontUtil, then adds CIDSystemInfo with registry Adobe, ordering Identity and supplement
        /// 0.
        /// </summary>
        private void EncodeCIDFont()
        {
            descendantFonts = fontUtil.GetDescendantDict();
            toUnicode = fontUtil.GetToUnicodeCMAP();
            Hashtable dictEntries = new Hashtable();
            dictEntries[new PDFName(String.Intern("Registry"))] = new PdfString2(String.Intern("Adobe"), true);
            dictEntries[new PDFName(String.Intern("Ordering"))] = new PdfString2(String.Intern("Identity"), true);
            dictEntries[new PDFName(String.Intern("Supplement"))] = new PDFInteger(0);
            descendantFonts.dict[new PDFName(String.Intern("CIDSystemInfo"))] = new PDFDictionary(dictEntries);
        }

        /// <summary>
        /// The simple mode builds fontUtil with ScaleMode.Auto and the composite mode with
        /// ScaleMode.Actual.
        /// </summary>
        public PDFTrueTypeFont(Font font, bool ANSICharacters, PDFFontEmbedType embedType)
        {
            this.ANSICharacters = ANSICharacters;
            this.embedType = embedType;
            ttFont = (Font)font.Clone();
            if (ANSICharacters != false)
            {
                fontUtil = PdfFontBase.Create(ttFont, ttFont.Size, ScaleMode.Auto, embedType);
            }
            else
            {
                fontUtil = PdfFontBase.Create(ttFont, ttFont.Size, ScaleMode.Actual, embedType);
            }

            Hashtable dictEntries = new Hashtable();
            dictEntries[new PDFName(String.Intern("UnreadableString1"))] = new PDFName(String.Intern("UnreadableString2"));
            if (ANSICharacters != false)
            {
                dictEntries[new PDFName(String.Intern("Subtype"))] = new PDFName(String.Intern("TrueType"));
            }
            else
            {
                dictEntries[new PDFName(String.Intern("Subtype"))] = new PDFName(String.Intern("UnreadableString3"));
            }
            FontDict = new PDFDictionary(dictEntries);
        }

        public string GetGlyphIndices(string s)
        {
            return PdfConverter.BytesToString(fontUtil.UpdateGlyphList(s));
        }

        /// <summary>
        /// Numbers objects in a fixed order: font dictionary, descriptor, ToUnicode, descendant
        /// font, embedded file. Starting at objectRun 10, a composite embedded font gets 10 to 14
        /// and leaves objectRun at 15. A simple font without embedding gets 10 and 11 and leaves it
        /// at 12.
        /// </summary>
        internal override void AssignObjectNumbers(PDFDocument pdfDocument)
        {
            InitFontDict();
            InitFontDescriptor();
            if (ANSICharacters == false)
            {
                EncodeCIDFont();
            }

            FontDictionary.ObjectNumber = pdfDocument.objectRun++;
            fontDescriptor.ObjectNumber = pdfDocument.objectRun++;

            if (toUnicode != null)
            {
                toUnicode.ObjectNumber = pdfDocument.objectRun++;
                // Each link is an XRefEntry with generation 0 that carries the target's object
                // number.
                FontDict.dict[new PDFName(String.Intern("ToUnicode"))] = new XRefEntry(toUnicode.ObjectNumber, 0, toUnicode.OriginalObjNo);
            }

            ArrayList arrDescenFonts = null;
            if (descendantFonts != null)
            {
                descendantFonts.ObjectNumber = pdfDocument.objectRun++;
                arrDescenFonts = new ArrayList();
                arrDescenFonts.Add(new XRefEntry(descendantFonts.ObjectNumber, 0, descendantFonts.OriginalObjNo));
            }

            if (arrDescenFonts != null) 
            { 
                FontDict.dict[new PDFName(String.Intern("DescendantFonts"))] = new PDFArray(arrDescenFonts); 
            }

            // A simple font links the descriptor from its own dictionary. A composite font links
            // it from the descendant font, which EncodeCIDFont has already set.
            if (ANSICharacters != false)
            {
                FontDictionary.dict[new PDFName(String.Intern("FontDescriptor"))] = new XRefEntry(fontDescriptor.ObjectNumber, 0, fontDescriptor.OriginalObjNo);
            }
            else
            {
                descendantFonts.dict[new PDFName(String.Intern("FontDescriptor"))] = new XRefEntry(fontDescriptor.ObjectNumber, 0, fontDescriptor.OriginalObjNo);
            }

            if (embedType != PDFFontEmbedType.None)
            {
                embeddedStream = fontUtil.GetEmbeddedFontFile(embedType);
                embeddedStream.ObjectNumber = pdfDocument.objectRun++;
                fontDescriptor.dict[new PDFName(String.Intern("FontFile2"))] = new XRefEntry(embeddedStream.ObjectNumber, 0, embeddedStream.OriginalObjNo);
            }
        }

        /// <summary>
        /// Writes each object in the same order it was numbered. Before each write it records the
        /// current bytesWritten as that object's offset, then adds the byte count that WriteObject
        /// returns.
        /// </summary>
        internal override void WriteObjects(PDFDocument pdfDocument)
        {
            pdfDocument.AddToCrossRefTable(pdfDocument.bytesWritten, FontDictionary.ObjectNumber);
            pdfDocument.bytesWritten += pdfDocument.writer.WriteObject(FontDictionary);

            pdfDocument.AddToCrossRefTable(pdfDocument.bytesWritten, fontDescriptor.ObjectNumber);
            pdfDocument.bytesWritten += pdfDocument.writer.WriteObject(fontDescriptor);

            if (toUnicode != null)
            {
                // Length is set from the stream's size right before writing, so the dictionary
                // matches the bytes that follow.
                toUnicode.StreamDict.dict[new PDFName(String.Intern("Length"))] = new PDFNumber(toUnicode.Stream.Length);
                pdfDocument.AddToCrossRefTable(pdfDocument.bytesWritten, toUnicode.ObjectNumber);
                pdfDocument.bytesWritten += pdfDocument.writer.WriteObject(toUnicode);
            }
            if (descendantFonts != null)
            {
                pdfDocument.AddToCrossRefTable(pdfDocument.bytesWritten, descendantFonts.ObjectNumber);
                pdfDocument.bytesWritten += pdfDocument.writer.WriteObject(descendantFonts);
            }
            if (embeddedStream != null)
            {
                // Length1 and Length are both set to the same stream length.
                embeddedStream.StreamDict.dict[new PDFName(String.Intern("Length1"))] = new PDFNumber(embeddedStream.Stream.Length);
                embeddedStream.StreamDict.dict[new PDFName(String.Intern("Length"))] = new PDFNumber(embeddedStream.Stream.Length);
                pdfDocument.AddToCrossRefTable(pdfDocument.bytesWritten, embeddedStream.ObjectNumber);
                pdfDocument.bytesWritten += pdfDocument.writer.WriteObject(embeddedStream);
            }
        }
    }

    /// <summary>
    /// Base for fonts written into a PDFDocument: AssignObjectNumbers must run before WriteObjects.
    /// </summary>
    internal abstract class PDFFontBase
    {
        internal PDFDictionary FontDict;

        internal abstract void AssignObjectNumbers(PDFDocument pdfDocument);
        internal abstract void WriteObjects(PDFDocument pdfDocument);

        /// <summary>
        /// Read-only access to FontDict.
        /// </summary>
        internal PDFDictionary FontDictionary
        {
            get
            {
                return FontDict;
            }
        }
    }
}
