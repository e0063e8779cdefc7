namespace Obretec.PDFOneCreate
{
    using System;
    using System.IO;
    using System.Drawing;
    using System.Text;
    using System.Collections;
    using System.Windows.Forms;
    using System.Drawing.Printing;
    using DevelopDotNet.Compression;

    public abstract partial class CstPDFPage : PDFNode
    {
        #region static members
        static CstPDFPage()
        {
            ObjectMap = new Hashtable();
            NameMap = new Hashtable();
            inheritedKeys = new ArrayList();

            NameMap["Letter"] = null;
            NameMap["Legal"] = null;
            NameMap["A4"] = null;
            NameMap["A3"] = null;
            inheritedKeys.Add(new PDFName("Letter"));
            inheritedKeys.Add(new PDFName("Legal"));
            inheritedKeys.Add(new PDFName("A4"));
            inheritedKeys.Add(new PDFName("A3"));
            inheritedKeys.Add(new PDFName("A5"));
            inheritedKeys.Add(new PDFName("A2"));
            inheritedKeys.Add(new PDFName("A1"));
        }
        #endregion

        #region "internal vars"
        internal float PageWidth;
        internal float PageHeight;
        internal int Rotation;

        internal float OffsetX;
        internal float OffsetY;

        internal float MarginLeft;
        internal float RightMargin;
        internal float BorderTop;
        internal float BottomMargin;
        internal float BorderLeft;
        internal float FooterGap;
        internal float CropLeft;
        internal float CropRight;
        internal float BorderBottom;
        internal float CropBottom;

        PDFFont DefaultFont;

        internal SolidBrush FillBrush;
        internal SolidBrush previousBrush;

        internal Pen StrokePen;
        internal Pen previousPen;

        internal float cursorPosX;
        internal float cursorPosY;

        internal bool annotTransformation;

        internal ArrayList legacyPDFFonts;
        internal ArrayList annotDictEntries;
        internal PDFDictionary layerList;
        internal ArrayList Annotations;
        internal Hashtable PendingObjects;
        internal ArrayList ContentRefs;
        internal ArrayList Resources;
        internal ArrayList pageTemplateAppliedPage;
        internal bool isUserAnnotRemovable;
        internal bool isUserAnnotEditable;
        internal ArrayList AnnotationRefs;
        PDFMeasurementUnit Unit;
        internal PDFDictionary ResourceDictionary;
        internal Hashtable NameTable;
        ArrayList procSet;
        internal PDFDictionary GroupDictionary;
        internal bool IsClipped;
        internal PDFStream ContentStream;
        internal PDFStream SecondaryStream;
        internal PDFStream ExtraStream;
        internal PDFImage thumbnailImage;
        internal ArrayList PageObjects;

        internal PDFTextFormatter Formatter;

        internal bool wordWrap;
        internal float LastX;
        internal float LastY;
        internal bool NeedsRewrite;

        int nameCounter;

        internal ArrayList TransparencyList;
        internal ArrayList TransparencyGroups;
        internal static Hashtable ObjectMap;
        internal static Hashtable NameMap;
        internal static ArrayList inheritedKeys;
        internal ArrayList tabSequence;
        internal ToggleState Style;
        internal bool start;
        internal const string constGsStroke = "S";

        bool langSet;
        #endregion

        #region properties
        /// <summary>
        /// Gets or sets the measurement unit used for page.
        /// </summary>
        public PDFMeasurementUnit MeasurementUnit
        {
            get
            {
                return Unit;
            }
            set
            {
                Unit = value;
            }
        }

        /// <summary>
        /// Gets or set the current x position.
        /// </summary>
        public float CursorPosX
        {
            get
            {
                return cursorPosX;
            }
            set
            {
                cursorPosX = value;
            }
        }

        /// <summary>
        /// Gets or set the current y position.
        /// </summary>
        public float CursorPosY
        {
            get
            {
                return cursorPosY;
            }
            set
            {
                cursorPosY = value;
            }
        }

        public PDFTextFormatter TextFormatter
        {
            get
            {
                return Formatter;
            }
            set
            {
                Formatter = value;
            }
        }

        #region Graphics
        /// <summary>
        /// Gets or sets the active pen of current page.
        /// </summary>
        public Pen Pen
        {
            get
            {
                return StrokePen;
            }
            set
            {
                previousPen = (Pen)StrokePen.Clone();
                StrokePen = value;
            }
        }

        /// <summary>
        /// Gets or sets the active brush of current page.
        /// </summary>
        public SolidBrush Brush
        {
            get
            {
                return FillBrush;
            }
            set
            {
                previousBrush = (SolidBrush)FillBrush.Clone();
                FillBrush = value;
            }
        }

        /// <summary>
        /// Gets or sets the active font of current page.
        /// </summary>
        public PDFFont Font
        {
            get
            {
                return DefaultFont;
            }
            set
            {
                DefaultFont = value;
            }
        }
        #endregion
        #endregion

        /// <summary>
        /// Initializes an instance of a CstPDFPage with the Width and Height specified in points.
        /// </summary>
        public CstPDFPage()
            : this(595.2756f, 841.8898f, PDFMeasurementUnit.Points, 0, 0, 0, 0, 0, 0)
        {
        }

        /// <summary>
        /// Initializes an instance of a CstPDFPage with the Height and Width in inches.
        /// </summary>
        /// <param name="width">Specify the Width of the page.</param>
        /// <param name="height">Specify the Height of the page.</param>
        public CstPDFPage(float width, float height)
            : this((PdfConverter.ConvertToPoints(PDFMeasurementUnit.Inches, width)), 
                    (PdfConverter.ConvertToPoints(PDFMeasurementUnit.Inches, height)), 
                    PDFMeasurementUnit.Points, 0, 0, 0, 0, 0, 0)
        {
        }

        /// <summary>
        /// Initializes an instance of a CstPDFPage with the pageSize specified.
        /// </summary>
        /// <param name="pageSize">Specify the standard page size.</param>
        public CstPDFPage(PaperKind pageSize)
            : this(pageSize, 0, 0, 0, 0, 0, 0, PDFMeasurementUnit.Points)
        {
        }

        /// <summary>
        /// Initializes an instance of a CstPDFPage with the Height and Width specified.
        /// </summary>
        /// <param name="width">Specify the Width of the page.</param>
        /// <param name="height">Specify the Height of the page.</param>
        /// <param name="unit">Specify the unit of measurement used for Height and Width.</param>
        public CstPDFPage(float width, float height, PDFMeasurementUnit unit)
            : this(width, height, unit, 0, 0, 0, 0, 0, 0)
        {
        }

        /// <summary>
        /// Initializes an instance of a CstPDFPage with the Height and Width specified.
        /// </summary>
        /// <param name="pageSize">Specify the standard page size.</param>
        /// <param name="pageHeaderHeight">Specify the desired header height.</param>
        /// <param name="pageFooterHeight">Specify the desired footer height.</param>
        /// <param name="pageLeftMargin">Specify the desired left margin.</param>
        /// <param name="pageTopMargin">Specify the desired top margin.</param>
        /// <param name="pageRightMargin">Specify the desired right margin.</param>
        /// <param name="pageBottomMargin">Specify the desired bottom margin.</param>
        /// <param name="measurementUnit">Specify the unit of measurement used for pageHeaderHeight, pageFooterHeight,
        /// pageLeftMargin, pageTopMargin, pageRightMargin and pageBottomMargin.</param>
        protected CstPDFPage(PaperKind pageSize, float pageHeaderHeight, float pageFooterHeight, float pageLeftMargin, float pageTopMargin, float pageRightMargin, float pageBottomMargin, PDFMeasurementUnit measurementUnit)
            : this(PdfConverter.ConvertFromPoints(measurementUnit, GetPaperWidth(pageSize)),
                    PdfConverter.ConvertFromPoints(measurementUnit, GetPaperHeight(pageSize)), measurementUnit,
                    pageHeaderHeight, pageFooterHeight, pageLeftMargin, pageTopMargin, pageRightMargin,
                    pageBottomMargin)
        {
        }

        /// <summary>
        /// Initializes an instance of a CstPDFPage with the Height and Width specified.
        /// </summary>
        /// <param name="width">Specify the Width of the page.</param>
        /// <param name="height">Specify the Height of the page.</param>
        /// <param name="measurementUnit">Specify the unit of measurement used for Height and Width.</param>
        /// <param name="pageHeaderHeight">Specify the desired header height.</param>
        /// <param name="pageFooterHeight">Specify the desired footer height.</param>
        /// <param name="pageLeftMargin">Specify the desired left margin.</param>
        /// <param name="pageTopMargin">Specify the desired top margin.</param>
        /// <param name="pageRightMargin">Specify the desired right margin.</param>
        /// <param name="pageBottomMargin">Specify the desired bottom margin.</param>
        protected CstPDFPage(float width, float height, PDFMeasurementUnit measurementUnit, float pageHeaderHeight, float pageFooterHeight, float pageLeftMargin, float pageTopMargin, float pageRightMargin, float pageBottomMargin)
        {
            if ((pageLeftMargin > 0) || (pageRightMargin > 0) || (pageTopMargin > 0) || (pageBottomMargin > 0))
                IsClipped = true;

            if (width == -1)
                throw new PDFException(PdfConstants.ResourceStore.GetString("Page width cannot be negative."));
            if (height == -1)
                throw new PDFException(PdfConstants.ResourceStore.GetString("Page width cannot be negative."));

            PageWidth = PdfConverter.ConvertToPoints(measurementUnit, width);
            PageHeight = PdfConverter.ConvertToPoints(measurementUnit, height);

            this.MarginLeft = PdfConverter.ConvertToPoints(measurementUnit, pageLeftMargin);
            this.RightMargin = PdfConverter.ConvertToPoints(measurementUnit, pageRightMargin);
            this.BorderTop = PdfConverter.ConvertToPoints(measurementUnit, pageTopMargin);
            this.BottomMargin = PdfConverter.ConvertToPoints(measurementUnit, pageBottomMargin);
            this.BorderLeft = PdfConverter.ConvertToPoints(measurementUnit, pageHeaderHeight);
            this.FooterGap = PdfConverter.ConvertToPoints(measurementUnit, pageFooterHeight);

            Formatter = new PDFTextFormatter();

            ObjectDictionary.dict[new PDFName("Type")] = new PDFName("Page");

            ArrayList box;

            // add media box
            box = new ArrayList();
            box.Add(new PDFReal(0));
            box.Add(new PDFReal(0));
            box.Add(new PDFReal(PageWidth));
            box.Add(new PDFReal(PageHeight));
            ObjectDictionary.dict[new PDFName("MediaBox")] = new PDFArray(box);

            ContentStream = new PDFStream();

            // add default resources
            ResourceDictionary = new PDFDictionary(new Hashtable());
            procSet = new ArrayList();
            procSet.Add(new PDFName(StringDecoder.StringDecryptor.Decrypt("", 164262009)));
            procSet.Add(new PDFName(StringDecoder.StringDecryptor.Decrypt("", 357198764)));
            ResourceDictionary.dict[new PDFName(StringDecoder.StringDecryptor.Decrypt("", 320171795))] = new PDFArray(procSet);

            StrokePen = new Pen(Color.Black);
            previousPen = new Pen(Color.Black);
            FillBrush = new SolidBrush(Color.Black);
            previousBrush = new SolidBrush(Color.Black);
            DefaultFont = new PDFFont(StdType1Font.Helvetica, 8);

            Style = ToggleState.Off;
        }


        /// <summary>
        /// Function calculates the width of the page from the left margin to the right margin.
        /// </summary>
        /// <param name="unit">Specify the unit of measurement to be used to calculate the width.</param>
        /// <returns>Function returns the calculated page width.</returns>
        public float GetWidth(PDFMeasurementUnit unit)
        {
            return PdfConverter.ConvertFromPoints(unit, PageWidth - CropLeft - CropRight);
        }

        /// <summary>
        /// Function calculates the height of the page from the top margin to the bottom margin.
        /// </summary>
        /// <param name="unit">Specify the unit of measurement to be used to calculate the width.</param>
        /// <returns>Function returns the calculated page height.</returns>
        public float GetHeight(PDFMeasurementUnit unit)
        {
            return PdfConverter.ConvertFromPoints(unit, PageHeight - BorderBottom - CropBottom);
        }
        
        /// <summary>
        /// Funtion is used to clone an objects of type CstPDFPage.
        /// </summary>
        /// <returns>Funtion returns a new clone object of type PDFPage.</returns>
        public virtual PDFPage Clone()
        {
            PDFPage pdfPage = new PDFPage();

            pdfPage.ObjectDictionary = (PDFDictionary)ObjectDictionary.Clone();
            pdfPage.PageWidth = PageWidth;
            pdfPage.PageHeight = PageHeight;
            pdfPage.Rotation = Rotation;

            pdfPage.MarginLeft = MarginLeft;
            pdfPage.RightMargin = RightMargin;
            pdfPage.BorderTop = BorderTop;
            pdfPage.BottomMargin = BottomMargin;

            pdfPage.MeasurementUnit = MeasurementUnit;
            pdfPage.wordWrap = wordWrap;

            pdfPage.DefaultFont = DefaultFont;

            pdfPage.Style = Style;

            pdfPage.Document = Document;

            if (legacyPDFFonts == null)
                pdfPage.legacyPDFFonts = null;
            else
            {
                pdfPage.legacyPDFFonts = new ArrayList();

                for (int i = 0; i < legacyPDFFonts.Count; i++)
                    pdfPage.legacyPDFFonts.Add(((PDFDictionary)legacyPDFFonts[i]).Clone());
            }

            if (annotDictEntries == null)
                pdfPage.annotDictEntries = null;
            else
            {
                pdfPage.annotDictEntries = new ArrayList();

                for (int i = 0; i < annotDictEntries.Count; i++)
                    pdfPage.annotDictEntries.Add(((PDFDictionary)annotDictEntries[i]).Clone());
            }

            if(AnnotationRefs == null)
                pdfPage.AnnotationRefs = null;
            else
            {
                pdfPage.AnnotationRefs= new ArrayList();
                
                for(int i = 0; i < AnnotationRefs.Count; i++)
                {
                    pdfPage.AnnotationRefs.Add(((PDFImage)AnnotationRefs[i]).Clone());
                }
            }

            if(GroupDictionary == null)
            {
                pdfPage.GroupDictionary = null;
            }
            else
            {
                PDFDictionary ll = new PDFDictionary(new Hashtable());

                IDictionaryEnumerator iter = GroupDictionary.dict.GetEnumerator();

                PDFObject name = null;

                while(iter.MoveNext())
                {
                    name = ((PDFObject)iter.Key).Clone();
                    PDFFontBase font = (PDFFontBase)iter.Value;

                    ll.dict[name] = font;
                }

                pdfPage.GroupDictionary = ll;
            }

            if(PageObjects == null)
                pdfPage.PageObjects = null;
            else
            {
                pdfPage.PageObjects = new ArrayList();

                for(int i = 0; i < PageObjects.Count; i++)
                    pdfPage.PageObjects.Add(((PDFObject)PageObjects[i]).Clone());
            }

            if (Resources != null)
            {
                pdfPage.Resources = new ArrayList();

                for (int i = 0; i < Resources.Count; i++)
                    pdfPage.Resources.Add(((PDFObject)Resources[i]).Clone());
            }

            pdfPage.isUserAnnotRemovable = isUserAnnotRemovable;
            pdfPage.isUserAnnotEditable = isUserAnnotEditable;

            if (pageTemplateAppliedPage != null)
            {
                pdfPage.pageTemplateAppliedPage = new ArrayList();

                for (int i = 0; i < pageTemplateAppliedPage.Count; i++)
                {
                    ArrayList appliedTo = new ArrayList();

                    for (int j = 0; j < ((ArrayList)pageTemplateAppliedPage[i]).Count; j++)
                        appliedTo.Add(((ArrayList)pageTemplateAppliedPage[i])[j]);

                    pdfPage.pageTemplateAppliedPage.Add(appliedTo);
                }
            }
            else
                pdfPage.pageTemplateAppliedPage = null;

            pdfPage.ResourceDictionary = (PDFDictionary)ResourceDictionary.Clone();
            pdfPage.procSet = procSet;

            ContentStream.Stream.WriteTo(pdfPage.ContentStream.Stream);

            pdfPage.StrokePen = (Pen)StrokePen.Clone();
            pdfPage.FillBrush = (SolidBrush)FillBrush.Clone();

            pdfPage.previousPen = (Pen)previousPen.Clone();
            pdfPage.previousBrush = (SolidBrush)previousBrush.Clone();

            if (NameTable != null)
            {
                pdfPage.NameTable = new Hashtable();

                IDictionaryEnumerator dictEnum = NameTable.GetEnumerator();

                while (dictEnum.MoveNext())
                    pdfPage.NameTable.Add(dictEnum.Key, ((PDFObject)dictEnum.Value).Clone());
            }

            pdfPage.NeedsRewrite = NeedsRewrite;

            return pdfPage;
        }

        public void DrawImage(string image, System.Drawing.Rectangle rect, bool stretch)
        {
            RectangleF rectf = ToPageRectangle(rect);

            // nothing to draw when either the width
            // or the height is zero
            if ((rectf.Width == 0) || (rectf.Height == 0))
                return;

            WriteContent(image, rectf, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit, 
                0, stretch, false, ContentStream.Stream);
        }

        public void DrawImage(System.Drawing.Bitmap image, System.Drawing.Rectangle rect, bool stretch)
        {
            RectangleF rectf = ToPageRectangle(rect);

            // nothing to draw when either the width
            // or the height is zero
            if ((rectf.Width == 0) || (rectf.Height == 0))
                return;

            WriteBitmapContent(image, rectf, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit,
                0, stretch, false, ContentStream.Stream);
        }
    }
}
