using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Text;

namespace Obretec.PDFOneCreate
{
	[Serializable]
	public abstract partial class CstPDFDoc: Component
	{
		protected CstPDFDoc()
		{
			this.email = new PDFEmail();
			this.writtenObjs = new Hashtable();

			this.version = PDFVersion.V1_5;
			this.measurementUnit = PDFMeasurementUnit.Inches;

			this.docInfo = new PDFDocInfo();
			this.security = new PDFSecurity();

			this.pen = new Pen(Color.Black);
			this.brush = new SolidBrush(Color.Black);
			this.Font = new PDFFont(StdType1Font.Helvetica, 8);
		}

		//private fields
		private bool openAfterCreate = false;
		private bool printAfterCreate = false;
		private bool emailAfterSave = false;
		private ArrayList emailList = null;
		private PDFEmail email;
		private bool autoPaginate =false;
		#region internal fields
		internal int pageNumber;//for first page =1, for second=2 etc

		//Reader and Writer
		internal PdfWriter writer;
		internal PdfReader reader;

		internal PDFDocInfo docInfo = null;
		internal PDFCatalog catalog = null;

		internal int objectRun;//bootom up-keep running number of used objects in the pdf file, for writing new objects
		
		internal String FileName;

		internal PDFDictionary trailerDict;
		internal Hashtable fontTable;
		internal ArrayList imageList;
		internal PageTree pageTree = null;
		
		internal PDFBookmarkTree bookmarkTree = null;

		internal XRefTable crossReferenceTable = null; // To be used only when constructing the document trailer manually
		internal XRefStream crossRefStream = null;
		internal Hashtable objStreamId = null;					// To be used only when constructing the document trailer using a cross-reference stream		
		internal Hashtable objStreamPos = null;					// To be used only when constructing the document trailer using a cross-reference stream
		internal ObjectStreamBuilder outlineStream;
		private Pen pen;
		public PDFFont Font;
		private SolidBrush brush;
		internal Hashtable docObjMaps;
		internal Hashtable unknownObjPool;
		internal PDFSecurity security;
		internal bool originDocEncrypted;
		internal ArrayList textObjects;
		internal PDFDictionary encryptDict;
		internal PDFPageMode pageMode;
		internal PDFDictionary viewerPreferences;
		internal PDFPageLayout pageLayout;
		internal PDFCompressionLevel compressionLevel;
		internal int currentPageNo = 0; //page where the next element will be added
		internal int writingPageNo; //page which is being writen to the stream
		internal PDFMeasurementUnit measurementUnit;
		internal long bytesWritten = 0;
		internal ArrayList offsetArray = null;
		internal ArrayList generations = null;
		internal ArrayList entryUsageArray = null;
		internal ArrayList pageMap = null;
		internal ArrayList transparentObjs = null;
		#endregion
		private PDFVersion version;
		internal PDFDictionary namedDestinations;

		internal Hashtable writtenObjs;
		private bool writingUnknownObjs=false;

		private PasswordEventHandler passwordCallback;
		private ReplaceVariableEventHandler replaceVariableHandler;

		public event PasswordEventHandler Password
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				passwordCallback += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				passwordCallback -= value;
			}
		}
		public event ReplaceVariableEventHandler ReplaceVariable
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				replaceVariableHandler += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				replaceVariableHandler -= value;
			}
		}

		[Description("Select the output PDF document version. V3 is version 1.3 /, V4 is version 1.4 etc")]
		public PDFVersion Version
		{
			get
			{
				return version;
			}
			set
			{
				
				version = value;
			}
		}		
		public int CurrentPageNo
		{
			get
			{
				return currentPageNo;
			}
			set
			{
				if(pageTree != null && value > pageTree.pageCount)
					currentPageNo = pageTree.pageCount;
				else if(value < 1)
					currentPageNo = 1;
				else
					currentPageNo = value;
			}
		}
		[Description("Select Measurement unit in which inputs are given")]
		public PDFMeasurementUnit MeasurementUnit
		{
			get
			{
				return this.measurementUnit;
			}
			set
			{
				this.measurementUnit = value;
			}
		}
		[TypeConverter(typeof(ExpandableObjectConverter))] 
		public SolidBrush Brush
		{
			get
			{
				return this.brush;
			}
			set
			{
				this.brush = value;
			}
		}
		[TypeConverter(typeof(ExpandableObjectConverter))] 
		public Pen Pen
		{
			get
			{
				return this.pen;
			}
			set
			{
				this.pen = value;
			}
		}
		[Description("Select the output PDF document page mode")]
		public PDFPageMode PageMode
		{
			get
			{
				return this.pageMode;
			}
			set
			{
				this.pageMode = value;
			}
		}
		[Description("Use this property to set PDFDocument properties like Title, Author, Subject etc")]
		[TypeConverter(typeof(ExpandableObjectConverter))] 
		public PDFDocInfo DocInfo
		{
			get
			{
				return docInfo;
			}
			set
			{
				docInfo = value;
			}
		}
		[Description("Select the output PDF document page layout")]
		public PDFPageLayout PageLayout
		{
			get
			{
				return this.pageLayout;
			}
			set
			{
				this.pageLayout = value;
			}
		}
		public PDFCompressionLevel CompressionLevel
		{
			get
			{
				return this.compressionLevel;
			}
			set
			{
				compressionLevel = value;
			}
		}
		

	[TypeConverter(typeof(ExpandableObjectConverter))]
		public PDFSecurity Security
		{
			get
			{
				return security;
			}
			set
			{
				security = value;
			}
		}

		//methods for WriteText

		/// <summary>
		///Prints text at a 'particular position' on the Origin, in the PDFDocument.
		///</summary>
		///<param name = "str"> string, text to be written.</param>
		///<param name = "x">x-coordinate that is being measured as a horizontal distance from the left edge of the page.
		///				 The specific unit of measurement is set in the <code>MeasurementUnit</code> property of the extender.</param>
		///<param name = "y">y-coordinate that is being measured as a vertical distance from the top of the page. 
		///				 The specific unit of measurement is set in the <code>MeasurementUnit</code> property of the extender.</param>
		public void WriteText(String str, float x, float y)
		{
			
			PDFPage page;
			if(!this.security.allowModifyDoc)
			{
				throw new PDFException(PdfConstants.ResourceStore.GetString("arguments"));
			}
			this.CheckPageCount();
			page = pageTree.GetPage(currentPageNo);
			if(str != null && str.Length != 0 && str.IndexOf("\r\n") != -1)
			{
				throw new PDFException(PDFExceptionMsg.LineBreakInText);
			}

			PDFTextFormatter textFormatter = new PDFTextFormatter();
			System.Drawing.RectangleF rectangle = new System.Drawing.RectangleF(0, y, PdfConverter.ConvertFromPoints(this.measurementUnit,page.PageWidth), PdfConverter.ConvertFromPoints(this.measurementUnit, page.PageHeight-PdfConverter.ConvertToPoints(this.measurementUnit, y)));
			textFormatter.FirstLinePosition = x;
			int oldPageNo = currentPageNo;
			if(!autoPaginate)
			{
				rectangle = page.ToPageRectangleInUnit(rectangle, this.measurementUnit);
				page.DrawText(str, rectangle, this.Font, textFormatter, this.measurementUnit, this.pen, this.brush);
				return;
			}

			String remainingString = str;
			while(remainingString != null && remainingString.Length != 0)
			{
				rectangle = page.ToPageRectangleInUnit(rectangle, this.measurementUnit);
				page.DrawFormattedText(remainingString, rectangle, this.Font, textFormatter, this.measurementUnit, this.pen, this.brush, 0, page.ContentStream.Stream);
				remainingString = page.WrapText(remainingString, rectangle, textFormatter.FirstLinePosition, this.Font, this.measurementUnit);
				if(remainingString == null || remainingString.Length == 0)
				{
					break;
				}
				while(oldPageNo + 1 > this.GetPageCount())
				{
					this.AddPage(new PDFPage(page.PageWidth, page.PageHeight, page.BorderLeft, page.FooterGap, page.MarginLeft, page.BorderTop, page.RightMargin, page.BottomMargin, PDFMeasurementUnit.Points));
				}
				oldPageNo = oldPageNo + 1;
				page = this.pageTree.GetPage(oldPageNo);
				currentPageNo = oldPageNo;
				rectangle.X =0;
				rectangle.Y =0;
				rectangle.Width = PdfConverter.ConvertFromPoints(this.measurementUnit, page.PageWidth);
				rectangle.Height = PdfConverter.ConvertFromPoints(this.measurementUnit, page.PageHeight);
				textFormatter.FirstLinePosition = 0;
				textFormatter.Wrap = true;
			}
		}


		/// <summary>
		///Prints text at a 'particular position' on the Origin,and wraps the text if needed and the <code>wrap</code> is set to true, 
		///in the PDFDocument.
		///</summary>
		///<param name = "str"> string, text to be written.</param>
		///<param name = "wrap"> If true text is wrapped whenever it reaches the right edge of the string format rectangle.
		///						If false it is just printed, no wrapping.</param>
		///<param name = "x">x-coordinate that is being measured as a horizontal distance from the left edge of the page.
		///				 The specific unit of measurement is set in the <code>MeasurementUnit</code> property of the extender.</param>
		///<param name = "y">ycoordinate that is being measured as a vertical distance from the top of the page. 
		///				 The specific unit of measurement is set in the <code>MeasurementUnit</code> property of the extender.</param>
		public void WriteText(String str, float x, float y, bool wrap)
		{
		
			PDFPage page;
			if(!this.security.allowModifyDoc)
			{
				throw new PDFException(PdfConstants.ResourceStore.GetString("arguments"));//document/page is not editable
			}
			
			this.CheckPageCount();
			page=pageTree.GetPage(currentPageNo);
			if(str != null && str.Length != 0 && str.IndexOf("\r\n") != -1)
			{
				throw new PDFException(PDFExceptionMsg.LineBreakInText);
			}
				
			PDFTextFormatter textFormatter = new PDFTextFormatter();
			System.Drawing.RectangleF rect = new RectangleF(0, y, PdfConverter.ConvertFromPoints(this.measurementUnit,page.PageWidth), PdfConverter.ConvertFromPoints(this.measurementUnit, page.PageHeight-PdfConverter.ConvertToPoints(this.measurementUnit, y)));
			textFormatter.FirstLinePosition = x;
			textFormatter.Wrap = wrap;
			int oldPageNo = currentPageNo;
			if(!autoPaginate || !wrap)
			{
				rect = page.ToPageRectangleInUnit(rect, this.measurementUnit);
				page.DrawText(str, rect, this.Font, textFormatter, this.measurementUnit, this.pen, this.brush);
				return;
			}

			String remainingString = str;
			while(remainingString != null && remainingString.Length != 0)
			{
				rect = page.ToPageRectangleInUnit(rect, this.measurementUnit);
				page.DrawFormattedText(remainingString, rect, this.Font, textFormatter, this.measurementUnit, this.pen, this.brush, 0, page.ContentStream.Stream);
				remainingString = page.WrapText(remainingString, rect, textFormatter.FirstLinePosition, this.Font, this.measurementUnit);
				if(remainingString == null || remainingString.Length == 0)
				{
					break;
				}
				while(oldPageNo + 1 > this.GetPageCount())
				{
					this.AddPage(new PDFPage(page.PageWidth, page.PageHeight, page.BorderLeft, page.FooterGap, page.MarginLeft, page.BorderTop, page.RightMargin, page.BottomMargin, PDFMeasurementUnit.Points));
				}
				oldPageNo = oldPageNo + 1;
				page = this.pageTree.GetPage(oldPageNo);
				currentPageNo = oldPageNo;
				rect.X =0;
				rect.Y =0;
				rect.Width = PdfConverter.ConvertFromPoints(this.measurementUnit, page.PageWidth);
				rect.Height = PdfConverter.ConvertFromPoints(this.measurementUnit, page.PageHeight);
				textFormatter.FirstLinePosition = 0;
				textFormatter.Wrap = wrap;
			}
		}

	

		/// <summary>
		///Prints text at a 'particular position' on the Origin, in the PDFDocument.
		///</summary>
		///<param name="str">string, text to be written.</param>
		///<param name="font">The PDFFont with whose attributes the string is written.</param>
		///<param name = "x">x-coordinate that is being measured as a horizontal distance from the left edge of the page.
		///				 The specific unit of measurement is set in the <code>MeasurementUnit</code> property of the extender.</param>
		///<param name = "y">y-coordinate that is being measured as a vertical distance from the top of the page. 
		///				 The specific unit of measurement is set in the <code>MeasurementUnit</code> property of the extender.</param>
		public void WriteText(string str, PDFFont font, float x, float y)
		{
			
			PDFPage page;
			System.Drawing.RectangleF rectangle;
			PDFTextFormatter textFormatter;
			if(this.security.allowModifyDoc)
			{
				this.CheckPageCount();
				page= pageTree.GetPage(currentPageNo);
				
				if(str!= null && str.Length > 0)
				{
					if(str.IndexOf("\r\n") != -1)
					{
						throw new PDFException(PDFExceptionMsg.LineBreakInText);
					}
				}
					     
				textFormatter = new PDFTextFormatter();
				rectangle = new System.Drawing.RectangleF(0, y, PdfConverter.ConvertFromPoints(this.measurementUnit,page.PageWidth), PdfConverter.ConvertFromPoints(this.measurementUnit, page.PageHeight-PdfConverter.ConvertToPoints(this.measurementUnit, y)));
				textFormatter.FirstLinePosition = x;
				rectangle = page.ToPageRectangleInUnit(rectangle, this.measurementUnit);
				page.DrawText(str, rectangle, font, textFormatter, this.measurementUnit, this.pen, this.brush);
				return;
			}
			throw new PDFException(PdfConstants.ResourceStore.GetString("+methods"));
		}

		
		/// <summary>
		///Prints text at a 'particular position' on the Origin, in the PDFDocument.
		///</summary>
		///<param name="str">string, text to be written.</param>
		///This method writes text using the passed font, style and color arguments
		///<param name = "x">x-coordinate that is being measured as a horizontal distance from the left edge of the page.
		///				 The specific unit of measurement is set in the <code>MeasurementUnit</code> property of the extender.</param>
		///<param name = "y">y-coordinate that is being measured as a vertical distance from the top of the page. 
		///				 The specific unit of measurement is set in the <code>MeasurementUnit</code> property of the extender.</param>
		public void WriteText(String str, PDFFont font, System.Drawing.SolidBrush brush, float x, float y)
		{
			PDFPage page;
			if(this.security.allowModifyDoc)
			{
				this.CheckPageCount();
				page = pageTree.GetPage(currentPageNo);
				if(str!= null && str.Length > 0)
				{
					if(str.IndexOf("\r\n") != -1)
					{
						throw new PDFException(PDFExceptionMsg.LineBreakInText);
					}
				}

				PDFTextFormatter textFormatter = new PDFTextFormatter();
				RectangleF rectangle = new System.Drawing.RectangleF(0, y, PdfConverter.ConvertFromPoints(this.measurementUnit,page.PageWidth), PdfConverter.ConvertFromPoints(this.measurementUnit, page.PageHeight-PdfConverter.ConvertToPoints(this.measurementUnit, y)));
				textFormatter.FirstLinePosition = x;
				rectangle = page.ToPageRectangleInUnit(rectangle, this.measurementUnit);
				page.DrawText(str, rectangle, font, textFormatter, this.measurementUnit, this.pen, brush);
				return;
			}
			throw new PDFException(PdfConstants.ResourceStore.GetString("+methods"));
		}
		

		/// <summary>
		///Prints text at a 'point',on the Origin, in the PDFDocument.
		///</summary>
		///<param name="str">string, text to be written.</param>
		///<param name = "point">Position whose x-coordinate is measured from the left edge of the page and whose
		///				 y-coordinate is measured from the top of the page.
		///				 The specific unit of measurement is set in the <code>MeasurementUnit</code> property of the extender.</param>
		///This method writes text using the passed font, style and color arguments
		public void WriteText(String str, PDFFont font, System.Drawing.SolidBrush brush, System.Drawing.Point point)
		{
			if(this.security.allowModifyDoc)
			{
				this.CheckPageCount();
				PDFPage page = pageTree.GetPage(currentPageNo);
				if(str!= null && str.Length > 0)
				{
					if(str.IndexOf("\r\n") != -1)
					{
						throw new PDFException(PDFExceptionMsg.LineBreakInText);
					}
				}
						
				PDFTextFormatter textFormatter = new PDFTextFormatter();
				textFormatter.FirstLinePosition = point.X;
				System.Drawing.RectangleF rectangle = new System.Drawing.RectangleF(0,point.Y, PdfConverter.ConvertFromPoints(this.measurementUnit,page.PageWidth), PdfConverter.ConvertFromPoints(this.measurementUnit, page.PageHeight-PdfConverter.ConvertToPoints(this.measurementUnit, point.Y)));
				rectangle = page.ToPageRectangleInUnit(rectangle, this.measurementUnit);
				page.DrawText(str, rectangle, font, textFormatter, this.measurementUnit, this.pen, brush);
				return;
			}
			throw new PDFException(PdfConstants.ResourceStore.GetString("+methods"));
		}
		

		/// <summary>
		///Prints text within the confines of a 'rectangle',on the Origin, in the PDFDocument.
		///</summary>
		///<param name="str">string, text to be written.</param>
		///The text is fitted within the dimensions of the rectangle,
		///using the default font,style and color mentioned
		public void WriteText(String str, System.Drawing.Rectangle rectangle)
		{
			if(this.security.allowModifyDoc)
			{
				this.CheckPageCount();
				PDFPage page = pageTree.GetPage(currentPageNo);
				PDFTextFormatter textFormatter = new PDFTextFormatter();
				if(str!= null && str.Length > 0)
				{
					if(str.IndexOf("\r\n") != -1)
					{
						throw new PDFException(PDFExceptionMsg.LineBreakInText);
					}
				}
				page.DrawText(str, page.ToPageRectangleInUnit(rectangle, this.measurementUnit), this.Font, textFormatter, this.measurementUnit, this.pen, this.brush);
				return;
			}
			throw new PDFException(PdfConstants.ResourceStore.GetString("+methods"));
		}


		/// <summary>
		///Prints text within the confines of a 'rectangle',on the Origin, in the PDFDocument.
		///</summary>
		///<param name="str">string, text to be written.</param>
		///<param name ="font">The PDFFont with whose attributes we want to write the string</param>
		///The text is fitted within the dimensions of the rectangle,
		///using the specified font and the default color
		public void WriteText(String str, PDFFont font, System.Drawing.Rectangle rectangle)
		{
			if(this.security.allowModifyDoc)
			{
				this.CheckPageCount();
				PDFPage page = pageTree.GetPage(currentPageNo);
				PDFTextFormatter textFormatter = new PDFTextFormatter();
				if(str!= null && str.Length > 0)
				{
					if(str.IndexOf("\r\n") != -1)
					{
						throw new PDFException(PDFExceptionMsg.LineBreakInText);
					}
				}
				page.DrawText(str, page.ToPageRectangleInUnit(rectangle, this.measurementUnit), font, textFormatter, this.measurementUnit, this.pen, this.brush);
				return;
			}
			throw new PDFException(PdfConstants.ResourceStore.GetString("+methods"));
		}
		

		/// <summary>
		///Prints text within the confines of a 'rectangle',on the Origin, in the PDFDocument.
		///</summary>
		///<param name="str">string, text to be written.</param>
		///<param name ="font">The PDFFont with whose attributes we want to write the string</param>
		///The text is fitted within the dimensions of the rectangle,
		///using the specified font,style and color
		public void WriteText(String str, PDFFont font, System.Drawing.SolidBrush brush, System.Drawing.Rectangle rectangle)
		{
			if(this.security.allowModifyDoc)
			{
				this.CheckPageCount();
				if( str!= null && str.Length > 0 )
				{
					if(str.IndexOf("\r\n") != -1)
					{
						throw new PDFException(PDFExceptionMsg.LineBreakInText);
					}
				}
					 
				PDFPage page = pageTree.GetPage(currentPageNo);  
				PDFTextFormatter textFormatter = new PDFTextFormatter();                          
				page.DrawText(str, page.ToPageRectangleInUnit(rectangle, this.measurementUnit), font, textFormatter, this.measurementUnit, this.pen, brush);
				return;
			}
			throw new PDFException(PdfConstants.ResourceStore.GetString("+methods"));
		}

		/// <summary>
		///Prints text within the confines of a 'rectangleF',on the Origin, in the PDFDocument.
		///</summary>
		///<param name="str">string, text to be written.</param>
		///<param name ="font">The PDFFont with whose attributes we want to write the string</param>
		///The text is fitted within the dimensions of the rectangleF,
		///using the specified font,style and color
		public void WriteText(String str, PDFFont font, System.Drawing.SolidBrush brush, System.Drawing.RectangleF rectangleF )
		{
			if(this.security.allowModifyDoc)
			{
				this.CheckPageCount();
				if( str!= null && str.Length > 0 )
				{
					if(str.IndexOf("\r\n") != -1)
					{
						throw new PDFException(PDFExceptionMsg.LineBreakInText);
					}
				}
					
				PDFPage page = pageTree.GetPage(currentPageNo);
				PDFTextFormatter textFormatter = new PDFTextFormatter();
				rectangleF = page.ToPageRectangleInUnit(rectangleF, this.measurementUnit);
				page.DrawText(str, rectangleF, font, textFormatter, this.measurementUnit, this.pen, brush);
				return;
			}
			throw new PDFException(PdfConstants.ResourceStore.GetString("+methods"));
		}	


		[Description("Opens the output document after creation")]
		public bool OpenAfterCreate
		{
			get
			{
				return openAfterCreate;
			}
			set
			{
				openAfterCreate = value;
			}
		}

		[Description("Prints the output document after creation")]
		public bool PrintAfterCreate
		{
			get
			{
				return printAfterCreate;
			}
			set
			{
				printAfterCreate = value;
			}
		}

		[Description("Email the output document after saving")]
		public bool EmailAfterSave
		{
			get
			{
				return emailAfterSave;
			}
			set
			{
				emailAfterSave = value;
			}
		}

		[TypeConverter(typeof(ExpandableObjectConverter))] 
		[Description("Set email settings")]
		public PDFEmail Email
		{
			get
			{
				return email;
			}
			set
			{
				email = value;
			}
		}
	}
}
