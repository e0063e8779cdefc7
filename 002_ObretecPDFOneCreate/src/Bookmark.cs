/*
 * Holds one outline entry's title, color, style and a list of destination dictionaries, and turns
 * them into numbered PDF objects in two passes. The SetDestination overloads and the
 * InsertBookmark methods build destination dictionaries and append them to Children2, recording
 * the target page in PageNumber. WriteOutlineObjects then takes object numbers from doc.objectRun
 * for linked action dictionaries, for every destination after the first, and finally for the entry
 * itself, and binds each destination to the target page object. WriteObject or AttachToDocument
 * then fills the link, count and title keys and writes the dictionaries. WriteChildren and
 * WritePendingObjects depend on the numbers assigned in WriteOutlineObjects.
 */
using System.Collections;
using System.Drawing;
using StringDecoder;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Outline entry (bookmark) of the pdf document.
	/// </summary>
	internal class Bookmark : PDFNode
	{
		/// <summary>
		/// Shared key names used by both write methods. Each is interned once when the class is
		/// first used.
		/// </summary>
		internal static PDFName TitleKey = new PDFName(string.Intern(StringDecryptor.Decrypt("aobmcpimkppmpognfonn", 106611084)));
		internal static PDFName PrevKey = new PDFName(string.Intern(StringDecryptor.Decrypt("fafndbmnbcdobbkohbbpkbip", 482268341)));
		internal static PDFName NextKey = new PDFName(string.Intern(StringDecryptor.Decrypt("bnbgfoigfppgoogh", 1674142083)));
		internal static PDFName DestinationKey = new PDFName(string.Intern(StringDecryptor.Decrypt("afla", 850463503)));
		internal static PDFName ActionKey = new PDFName(string.Intern(StringDecryptor.Decrypt("jjighlpgcmghamnh", 492070997)));

		/// <summary>
		/// Style values are bit flags: StyleBoldItalic (3) is StyleItalic (1) combined with
		/// StyleBold (2).
		/// </summary>
		internal const int StyleNone = 0;
		internal const int StyleItalic = 1;
		internal const int StyleBold = 2;
		internal const int StyleBoldItalic = 3;
		internal const int StyleUnderline = 4;
		private string title;
		/// <summary>
		/// Destination dictionaries for this entry. Index 0 is embedded inside ObjectDictionary,
		/// and indexes 1 and up become separately numbered objects. This is null only after the
		/// parameterless constructor; AddDictionary creates it on demand.
		/// </summary>
		internal ArrayList Children2;
		/// <summary>
		/// A value above zero makes WriteOutlineObjects point destinations at that page's object.
		/// Zero or less makes it renumber the references already held in the destination arrays
		/// instead.
		/// </summary>
		internal int PageNumber;
		internal Color TextColor;
		internal LinkFlags Style;
		/// <summary>
		/// Action dictionaries waiting to be written by WritePendingObjects. It is created lazily,
		/// only when an action receives an object number.
		/// </summary>
		private ArrayList arrayListDest;
		public string Title
		{
			get
			{
				return title;
			}
			set
			{
				title = value;
			}
		}
		public Color FontColor
		{
			get
			{
				return TextColor;
			}
			set
			{
				TextColor = value;
			}
		}
		public LinkFlags StyleKind
		{
			get
			{
				return Style;
			}
			set
			{
				Style = value;
			}
		}
		/// <summary>
		/// Leaves Children2 null. Every method that reads Children2 checks for null first.
		/// </summary>
		internal Bookmark()
		{

		}
		internal Bookmark(string title)
		{
			this.title = title;
			Children2 = new ArrayList();
		}
		internal Bookmark(string title, int pageNo)
		{
			this.title = title;
			this.PageNumber = pageNo;
			Children2 = new ArrayList();
		}

		/// <summary>
		/// Sets the color and style entries, points the destinations at the
		/// target page and numbers the destination and action objects.
		/// </summary>
		internal void WriteOutlineObjects(PDFDocument doc)
		{
			// The color is always written. The style entry below is added only when Style is
			// nonzero, so StyleNone leaves no key.
			ArrayList colorArray = PdfConverter.ColorToComponents(TextColor, ToggleState.Off);
			ObjectDictionary.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("lham", 503562296)))] = new PDFArray(colorArray);
			if ((int)Style != 0)
				ObjectDictionary.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("jflg", 2011196179)))] = new PDFInteger((int)Style);

			if (Children2 != null && Children2.Count > 0)
			{
				int count = Children2.Count;
				PDFDictionary dict = (PDFDictionary)Children2[0];
				PDFObject tempObject = (PDFObject)dict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("dmpn", 1618403184)))];
				// An action under the first destination gets its own number only if the type value
				// is present and differs from a fixed name. The destination's key gets a reference
				// made from doc.objectRun before the post-increment, so the reference and the
				// action's ObjectNumber always match.
				if (tempObject != null && ((PDFName)tempObject).name != string.Intern(StringDecryptor.Decrypt("kolbkpccdakcipadephd", 1433475996)))
				{
					PDFObject action = (PDFObject)dict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("anfk", 542811530)))];
					if (action is PDFDictionary)
					{
						dict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("lifg", 1598842181)))] = new XRefEntry(doc.objectRun, 0);
						((PDFDictionary)action).ObjectNumber = doc.objectRun++;
						if (arrayListDest == null)
							arrayListDest = new ArrayList();
						arrayListDest.Add(action);
					}
				}
				PDFArray destArray = (PDFArray)dict.GetValue(new PDFName(string.Intern(StringDecryptor.Decrypt("pmap", 154988683))));
				if (destArray != null)
				{
					ArrayList dest = destArray.Items;
					// A positive PageNumber replaces or prepends the page reference. For example,
					// the one-name array built by SetDestination(pageNo) becomes [page reference,
					// name] here.
					if (PageNumber > 0)
					{
						if (dest.Count > 0 && ((PDFName)tempObject).name != string.Intern(StringDecryptor.Decrypt("golmladnnojnfabofoho", 1230293919)))
						{
							PDFNode page = doc.pageTree.GetPage(PageNumber);
							int pageObjNo = page.Dictionary.ObjectNumber;
							// If the first array item is already a reference it is overwritten, so
							// running this twice does not stack page references.
							if (dest[0] is XRefEntry)
								dest[0] = new XRefEntry(pageObjNo, 0, page.Dictionary.OriginalObjNo);
							else
								dest.Insert(0, new XRefEntry(pageObjNo, 0, page.Dictionary.OriginalObjNo));
						}
					}
					else
					{
						// With no page number, each reference in the array is renumbered through
						// doc.GetNewObjNo, using its OriginalObjNo.
						int destLen = dest.Count;
						for (int j = 0; j < destLen; j++)
						{
							PDFObject item = (PDFObject)dest[j];
							if (item is XRefEntry)
								item.ObjectNumber = doc.GetNewObjNo(Document, item.OriginalObjNo);
						}
					}
				}
				// The first destination is stored inline in this entry's dictionary, so it never
				// receives an object number of its own.
				ObjectDictionary.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("ehcp", 1725362739)))] = dict;

				for (int i = 1; i < count; i++)
				{
					dict = (PDFDictionary)Children2[i];
					tempObject = (PDFObject)dict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("nhbl", 654422314)))];
					// Unlike the first destination, this path casts without a null check, so every
					// later destination must carry this key.
					if (((PDFName)tempObject).name != string.Intern(StringDecryptor.Decrypt("hjpphkgaalnafkebbklb", 1362034505)))
					{
						PDFObject action = (PDFObject)dict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("ipff", 1989498290)))];
						if (action is PDFDictionary)
						{
							dict.dict[new PDFName(string.Intern(StringDecryptor.Decrypt("mpgf", 1277777590)))] = new XRefEntry(doc.objectRun, 0);
							((PDFDictionary)action).ObjectNumber = doc.objectRun++;
							if (arrayListDest == null)
								arrayListDest = new ArrayList();
							arrayListDest.Add(action);
						}
					}
					((PDFDictionary)Children2[i - 1]).dict[new PDFName(string.Intern(StringDecryptor.Decrypt("dijhhjaihkhiakoi", 305822005)))] = new XRefEntry(doc.objectRun, 0);
					destArray = (PDFArray)dict.GetValue(new PDFName(string.Intern(StringDecryptor.Decrypt("deil", 77510655))));
					if (destArray != null)
					{
						ArrayList dest = destArray.Items;
						if (PageNumber > 0)
						{
							if (((PDFName)tempObject).name != string.Intern(StringDecryptor.Decrypt("mkaebnhedloelmfflkmf", 606027877)))
							{
								PDFNode page = doc.pageTree.GetPage(PageNumber);
								int pageObjNo = page.ObjectDictionary.ObjectNumber;
								if (dest[0] is XRefEntry)
									dest[0] = new XRefEntry(pageObjNo, 0, page.Dictionary.OriginalObjNo);
								else
									dest.Insert(0, new XRefEntry(pageObjNo, 0, page.Dictionary.OriginalObjNo));
							}
						}
						else
						{
							int destLen = dest.Count;
							for (int j = 0; j < destLen; j++)
							{
								PDFObject item = (PDFObject)dest[j];
								if (item is XRefEntry)
									item.ObjectNumber = doc.GetNewObjNo(Document, item.OriginalObjNo);
							}
						}
					}
					dict.ObjectNumber = doc.objectRun++;
					dict.GenerationNumber = 0;
				}
			}
			// The bookmark itself is numbered after all of its destinations and actions.
			ObjectDictionary.ObjectNumber = doc.objectRun++;
			ObjectDictionary.GenerationNumber = 0;
		}

		internal void WritePendingObjects(PDFDocument doc)
		{
			// Returns when no action was ever numbered.
			if (arrayListDest == null)
				return;
			for (int i = 0; i < arrayListDest.Count; i++)
			{
				PDFObject obj = (PDFObject)arrayListDest[i];
				// The cross-reference offset is recorded before writing, so it points at the
				// object's first byte. bytesWritten then advances by the length returned by
				// WriteObject.
				doc.AddToCrossRefTable(doc.bytesWritten, obj.ObjectNumber);
				doc.bytesWritten += doc.writer.WriteObject(obj);
			}
		}

		/// <summary>
		/// Fills the link keys from the tree and writes this entry's dictionary through the given
		/// writer. Destination and action objects are written first through doc.writer and already
		/// add to doc.bytesWritten. The returned count covers only ObjectDictionary.
		/// </summary>
		internal int WriteObject(PDFDocument doc, PdfWriter writer)
		{
			Hashtable hashTable = ObjectDictionary.GetTable();
			int objNo = GetParent().Dictionary.ObjectNumber;
			if (objNo > 0)
				hashTable[PrevKey] = new XRefEntry(objNo, 0);
			objNo = PDFBookmarkTree.Next(this);
			if (objNo > 0)
				hashTable[NextKey] = new XRefEntry(objNo, 0);
			// Each tree lookup is added only when it returns a positive number. A zero or negative
			// result leaves the key absent.
			objNo = PDFBookmarkTree.First(this);
			if (objNo > 0)
				hashTable[PDFBookmarkTree.FIRST] = new XRefEntry(objNo, 0);
			objNo = PDFBookmarkTree.Last(this);
			if (objNo > 0)
				hashTable[PDFBookmarkTree.LAST] = new XRefEntry(objNo, 0);
			objNo = PDFBookmarkTree.Count(this);
			// The count is stored negated; for example, 3 is written as -3.
			if (objNo > 0)
				hashTable[PDFBookmarkTree.COUNT] = new PDFInteger(-objNo);
			if (title != null)
				hashTable[TitleKey] = new PdfString(title, true);
			WriteChildren(doc);
			WritePendingObjects(doc);
			return ObjectDictionary.Write(writer);
		}

		/// <summary>
		/// Same key filling as WriteObject, but this writes the entry's own dictionary first. It
		/// registers the dictionary in the cross-reference table and then writes destinations and
		/// actions after it.
		/// </summary>
		internal override void AttachToDocument(PDFDocument doc)
		{
			Hashtable hashTable = Dictionary.GetTable();
			int objNo = GetParent().Dictionary.ObjectNumber;
			if (objNo > 0)
				hashTable[PrevKey] = new XRefEntry(objNo, 0);
			objNo = PDFBookmarkTree.Next(this);
			if (objNo > 0)
				hashTable[NextKey] = new XRefEntry(objNo, 0);
			objNo = PDFBookmarkTree.First(this);
			if (objNo > 0)
				hashTable[PDFBookmarkTree.FIRST] = new XRefEntry(objNo, 0);
			objNo = PDFBookmarkTree.Last(this);
			if (objNo > 0)
				hashTable[PDFBookmarkTree.LAST] = new XRefEntry(objNo, 0);
			objNo = PDFBookmarkTree.Count(this);
			if (objNo > 0)
				hashTable[PDFBookmarkTree.COUNT] = new PDFInteger(-objNo);
			if (title != null)
				hashTable[TitleKey] = new PdfString(title, true);
			doc.AddToCrossRefTable(doc.bytesWritten, Dictionary.ObjectNumber);
			doc.bytesWritten += doc.writer.WriteObject(Dictionary);
			WriteChildren(doc);
			WritePendingObjects(doc);
		}

		internal void WriteChildren(PDFDocument doc)
		{
			if (Children2 == null)
				return;
			// Starts at index 1 because index 0 was embedded into the entry's dictionary and is
			// written as part of it.
			for (int i = 1; i < Children2.Count; i++)
			{
				PDFDictionary dict = (PDFDictionary)Children2[i];
				doc.AddToCrossRefTable(doc.bytesWritten, dict.ObjectNumber);
				doc.bytesWritten += doc.writer.WriteObject(dict);
			}
		}

		/// <summary>
		/// <p>
		/// This function inserts the passed node into the parent's children
		/// before the current instance.
		/// </p>
		/// </summary>
		/// <param name="node">
		/// This is the node which is inserted.
		/// </param>
		internal void InsertBefore(PDFNode node)
		{
			// When this is not found among the children, the computed -1 is clamped to 0.
			int index = Parent.Children.IndexOf(this);
			if (index < 0)
				index = 0;
			Parent.InsertChild(index, node);
			// The parent is set only after InsertChild has placed the node.
			node.Parent = Parent;
		}

		/// <summary>
		/// Builds a bookmark with one destination whose array holds only a view name. If pageNo is
		/// positive, WriteOutlineObjects later prepends the page reference.
		/// </summary>
		public void InsertBookmarkBefore(string title, int pageNo)
		{
			Bookmark bookmark = new Bookmark(title, pageNo);
			ArrayList values = new ArrayList();
			values.Add(new PDFName(string.Intern(StringDecryptor.Decrypt("lpdllblldccm", 1624814517))));
			Hashtable tempHashtable = new Hashtable();
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("gkliimcjmljjokak", 2053475154)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("bnjbapacophcapocdpfdpomd", 775821712)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("nlih", 974747754)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("enidjppdlngedpne", 666712205)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("gido", 509076290)))] = new PDFArray(values);
			bookmark.AddDictionary(new PDFDictionary(tempHashtable));
			InsertBefore(bookmark);
		}

		/// <summary>
		/// <p>
		/// This function inserts the passed node into the parent's children
		/// immediately after the current instance.
		/// </p>
		/// </summary>
		/// <param name="node">
		/// This is the node which is inserted.
		/// </param>
		internal void InsertAfter(PDFNode node)
		{
			// For example, with this bookmark at index 2, the node is inserted at index 3.
			int index = Parent.Children.IndexOf(this) + 1;
			Parent.InsertChild(index, node);
			node.Parent = Parent;
		}

		public void InsertBookmarkAfter(string title, int pageNo)
		{
			Bookmark bookmark = new Bookmark(title, pageNo);
			ArrayList values = new ArrayList();
			values.Add(new PDFName(string.Intern(StringDecryptor.Decrypt("nidmnkkmflbn", 316195655))));
			Hashtable tempHashtable = new Hashtable();
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("pojlbbbmfaimhpom", 260880795)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("mhonljfojkmoljdpojkpkjba", 1342955067)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("odma", 871238635)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("eohljapllofmdanm", 171882397)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("pbpm", 119525083)))] = new PDFArray(values);
			bookmark.AddDictionary(new PDFDictionary(tempHashtable));
			InsertAfter(bookmark);
		}

		/// <summary>
		/// Null dictionaries are ignored. Others are appended, so earlier destinations that
		/// removeEmptyDest did not remove stay ahead of the new one.
		/// </summary>
		internal void AddDictionary(PDFDictionary dict)
		{
			if (dict == null)
				return;
			if (Children2 == null)
				Children2 = new ArrayList();
			Children2.Add(dict);
		}

		public void SetDestination(int pageNo, float left, float top, float zoom)
		{
			// Clears the marked destination dictionaries before the new one is appended.
			removeEmptyDest();
			PageNumber = pageNo;
			ArrayList values = new ArrayList();
			values.Add(new PDFName(string.Intern(StringDecryptor.Decrypt("nindlieejile", 50740533))));
			// Left only needs a unit-to-points conversion, while top is converted with the target
			// page's height via ConvertYFromUnits.
			values.Add(new PDFReal(PdfConverter.ConvertToPoints(Document.measurementUnit, left)));
			values.Add(new PDFReal(PdfConverter.ConvertYFromUnits(Document.measurementUnit, top, Document.GetPage(pageNo).PageHeight)));
			// Zoom is a percentage: 150 becomes 1.5. Zero or a negative value writes a null object
			// instead.
			if (zoom > 0f)
				values.Add(new PDFReal(zoom / 100f));
			else
				values.Add(new NullObject());
			Hashtable tempHashtable = new Hashtable();
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("mcamoehmceomedfn", 1059766232)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("aepcpfgdngndpfeecgleofcf", 48377599)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("lgkl", 1906817560)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("nhkfckbgeiigmjpg", 748378678)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("oodl", 761050026)))] = new PDFArray(values);
			AddDictionary(new PDFDictionary(tempHashtable));
		}

		public void SetDestination(int pageNo)
		{
			PageNumber = pageNo;
			removeEmptyDest();
			ArrayList values = new ArrayList();
			values.Add(new PDFName(string.Intern(StringDecryptor.Decrypt("nooanagbfbnb", 1356598951))));
			Hashtable tempHashtable = new Hashtable();
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("gmbcioicmnpcomgd", 1765745010)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("gaddfckdddbefcieicpeecgf", 13054661)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("lehn", 1458886392)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("mokbbbccdpiclaad", 478091941)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("ppka", 1136134843)))] = new PDFArray(values);
			AddDictionary(new PDFDictionary(tempHashtable));
		}

		public void SetDestination(int pageNo, float position, AlignmentMode mode)
		{
			PageNumber = pageNo;
			removeEmptyDest();
			ArrayList values = new ArrayList();
			switch (mode)
			{
				case AlignmentMode.Start:
					values.Add(new PDFName(string.Intern(StringDecryptor.Decrypt("ibheidoeaeffbbmf", 1598965458))));
					break;
				case AlignmentMode.Center:
					values.Add(new PDFName(string.Intern(StringDecryptor.Decrypt("icchiejhafailbhioboi", 755790306))));
					break;
				case AlignmentMode.End:
					values.Add(new PDFName(string.Intern(StringDecryptor.Decrypt("nfnbnhecfilcafcdbgjd", 1379343639))));
					break;
				case AlignmentMode.Justify:
					values.Add(new PDFName(string.Intern(StringDecryptor.Decrypt("kjnhkleicmlibkcj", 90406228))));
					break;
				default:
					throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(StringDecryptor.Decrypt("dgcpfijpkiaachhakhoaehfbmgmbgedcfgkcdhbdfgidigpdeggehenejgefnflfpecg", 1017442842))));
			}
			if (mode == AlignmentMode.End || mode == AlignmentMode.Justify)
				values.Add(new PDFReal(PdfConverter.ConvertToPoints(Document.measurementUnit, position)));
			else
				values.Add(new PDFReal(PdfConverter.ConvertYFromUnits(Document.measurementUnit, position, Document.GetPage(pageNo).PageHeight)));
			Hashtable tempHashtable = new Hashtable();
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("nlpcpngddnndfmee", 1232154473)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("fhmcejddckkdejbehjiedjpe", 1989291060)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("gojn", 1470880147)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("nhheckoeeiffmjmf", 389826358)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("mggb", 830674472)))] = new PDFArray(values);
			AddDictionary(new PDFDictionary(tempHashtable));
		}

		public void SetDestination(int pageNo, Rectangle rect)
		{
			// Delegates through the standard Rectangle-to-RectangleF conversion, so integer
			// rectangles follow the float path.
			SetDestination(pageNo, (RectangleF)rect);
		}

		public void SetDestination(int pageNo, RectangleF rect)
		{
			PageNumber = pageNo;
			removeEmptyDest();
			ArrayList values = new ArrayList();
			values.Add(new PDFName(string.Intern(StringDecryptor.Decrypt("fpmifbejnbljipbk", 1128697007))));
			// The corners are X, Y and X+Width, Y+Height. For example, X=10 and Width=20 give 10
			// and 30 before conversion.
			values.Add(new PDFReal(PdfConverter.ConvertToPoints(Document.measurementUnit, rect.X)));
			values.Add(new PDFReal(PdfConverter.ConvertYFromUnits(Document.measurementUnit, rect.Y, Document.GetPage(pageNo).PageHeight)));
			values.Add(new PDFReal(PdfConverter.ConvertToPoints(Document.measurementUnit, rect.X + rect.Width)));
			values.Add(new PDFReal(PdfConverter.ConvertYFromUnits(Document.measurementUnit, rect.Y + rect.Height, Document.GetPage(pageNo).PageHeight)));
			Hashtable tempHashtable = new Hashtable();
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("bgbgdiighhpgjggh", 1379819789)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("fohbeapbcbgceanchaeddald", 121378724)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("mcif", 907040729)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("mapobdgpdbnplcea", 256634565)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("ccom", 1066061278)))] = new PDFArray(values);
			AddDictionary(new PDFDictionary(tempHashtable));
		}

		public void SetDestination(int pageNo, float left, float bottom, float right, float top)
		{
			PageNumber = pageNo;
			removeEmptyDest();
			ArrayList values = new ArrayList();
			values.Add(new PDFName(string.Intern(StringDecryptor.Decrypt("jcoojefpbfmpmcda", 338226659))));
			values.Add(new PDFReal(PdfConverter.ConvertToPoints(Document.measurementUnit, left)));
			values.Add(new PDFReal(PdfConverter.ConvertYFromUnits(Document.measurementUnit, top, Document.GetPage(pageNo).PageHeight)));
			// Right is taken as a distance from the page's right edge. If it converts to 72 points
			// on a 612-point-wide page, 540 is written. The array order is left, top, right,
			// bottom.
			values.Add(new PDFReal(Document.GetPage(pageNo).PageWidth - PdfConverter.ConvertToPoints(Document.measurementUnit, right)));
			values.Add(new PDFReal(PdfConverter.ConvertToPoints(Document.measurementUnit, bottom)));
			Hashtable tempHashtable = new Hashtable();
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("pgnjbjekfilkhhcl", 1016896795)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("ilhhhnohfofihnmikndjgnkj", 646543223)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("ghjo", 2105469219)))] = new PDFName(string.Intern(StringDecryptor.Decrypt("ajngflehhjlhpkci", 1582067017)));
			tempHashtable[new PDFName(string.Intern(StringDecryptor.Decrypt("aphe", 1190152108)))] = new PDFArray(values);
			AddDictionary(new PDFDictionary(tempHashtable));
		}

		/// <summary>
		/// Removes at most one child per call: the first whose value under a fixed key equals a
		/// fixed name. It returns true when one was removed.
		/// </summary>
		private bool hasNextAvailable()
		{
			bool found = false;
			if (Children2 != null)
			{
				IEnumerator enumerator = Children2.GetEnumerator();
				PDFName key = new PDFName(string.Intern(StringDecryptor.Decrypt("kbma", 170527687)));
				int i = -1;
				while (enumerator.MoveNext())
				{
					i++;
					// Casts the value to PDFName, so every child is expected to carry this key.
					PDFName value = (PDFName)((PDFDictionary)enumerator.Current).dict[key];
					if (value.GetString().Equals(string.Intern(StringDecryptor.Decrypt("anodfpfehnmepodf", 964312713))))
					{
						found = true;
						break;
					}
				}
				if (found)
					Children2.RemoveAt(i);
			}
			return found;
		}

		private void removeEmptyDest()
		{
			while (hasNextAvailable());
		}
	}
}
