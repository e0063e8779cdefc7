/*
 * Models a highlight annotation whose settings live in inherited base members and whose linked
 * objects are dictionaries held in the inherited Elements list. The constructors set Bounds, mode
 * and Kind, and BuildAnnotationDictionary, AddStringEntry and AddNamedEntry append dictionaries to
 * Elements, creating the list when needed. InitializeDefaults reads an existing annotation
 * dictionary back into those members and keeps every entry it does not handle in Attributes. At
 * output time, CopyFrom remaps Attributes, gives each element a target object number and chains
 * each element to the next. PrepareDocument points destination arrays at the target page, and
 * AddToDocument uses the numbers from CopyFrom to link the first element and write them all.
 */
namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Most public properties only forward to inherited members, so setting one changes what
	/// BuildAnnotation writes.
	/// </summary>
	internal class HighlightAnnotation : PDFAnnotation
	{
		/// <summary>
		/// InitializeDefaults sets this from a name entry and BuildAnnotation writes it back; every
		/// unrecognised name maps to None.
		/// </summary>
		private BorderStyle mode; //highlight mode
		private string contentsText;
		private System.Collections.ArrayList itemList;
		/// <summary>
		/// PrepareDocument leaves destination arrays unchanged while this is zero or negative;
		/// ConvertCoordinates uses it to pick the page whose width and height it applies.
		/// </summary>
		private int destinationPageNumber; //destination page number

		#region Public Properties

		/// <summary>
		/// Backed by its own field, so it is separate from the inherited Contents that
		/// InitializeDefaults fills.
		/// </summary>
		public string Contents2
		{
			get { return contentsText; }
			set { contentsText = value; }
		}

		/// <summary>
		/// Same storage as the inherited Bounds, which InitializeDefaults converts from a
		/// page-space array.
		/// </summary>
		public System.Drawing.RectangleF Bounds2
		{
			get { return Bounds; }
			set { Bounds = value; }
		}

		public BorderStyle Mode
		{
			get { return mode; }
			set { mode = value; }
		}

		/// <summary>
		/// BuildAnnotation writes this width only while HasExplicitWidth is true; otherwise it
		/// writes 0.
		/// </summary>
		public float LineWidth
		{
			get { return (float)BorderWidth; }
			set { BorderWidth = value; }
		}

		/// <summary>
		/// Mirrors IsReadOnly, which InitializeDefaults sets to true when it reads a width above
		/// zero.
		/// </summary>
		public bool HasExplicitWidth
		{
			get { return IsReadOnly; }
			set { IsReadOnly = value; }
		}

		/// <summary>
		/// Stored in Tint, which InitializeDefaults builds from the components of a color array.
		/// </summary>
		public System.Drawing.Color HighlightColor
		{
			get { return Tint; }
			set { Tint = value; }
		}

		/// <summary>
		/// Reads and writes the inherited Flags value, which InitializeDefaults fills from an
		/// integer entry.
		/// </summary>
		public ElementFlags QuadPoints
		{
			get { return Flags; }
			set { Flags = value; }
		}

		#endregion

		#region Constructors

		/// <summary>
		/// Elements is not created here; the Add methods create the list the first time they need
		/// it.
		/// </summary>
		public HighlightAnnotation()
		{
			mode = BorderStyle.None;
			IsReadOnly = false;
			Kind = ContentFlags.FlagOneThousandTwentyFour;
		}

		public HighlightAnnotation(System.Drawing.RectangleF rectangle, BorderStyle highlightMode)
		{
			Bounds = rectangle;
			IsReadOnly = false;
			mode = highlightMode;
			Elements = new System.Collections.ArrayList();
			Kind = ContentFlags.FlagOneThousandTwentyFour;
		}

		/// <summary>
		/// Setting Bounds2 stores the rectangle in Bounds, just as the other constructor does.
		/// </summary>
		public HighlightAnnotation(System.Drawing.RectangleF rectangle)
		{
			Bounds2 = rectangle;
			IsReadOnly = false;
			mode = BorderStyle.None;
			Elements = new System.Collections.ArrayList();
			Kind = ContentFlags.FlagOneThousandTwentyFour;
		}

		#endregion

		#region Internal Methods

		/// <summary>
		/// Builds one dictionary that holds an inner dictionary carrying uri, and appends it
		/// through AddDictionary, so it becomes the last element. The flag picks one of two fixed
		/// strings for one entry. Only when flag is true does it add a second inner dictionary that
		/// also carries uri.
		/// </summary>
		public void BuildAnnotationDictionary(string uri, bool flag)
		{
			System.Collections.Hashtable hsh = new System.Collections.Hashtable();
			hsh[new PDFName(StringDecoder.StringDecryptor.Decrypt("klebmnlbancccmjc", 879629414))] = new PDFName(StringDecoder.StringDecryptor.Decrypt("nlejmnljkockmnjkpnallnhl", 1171428476));
			hsh[new PDFName(StringDecoder.StringDecryptor.Decrypt("lnne", 930565512))] = new PDFName(StringDecoder.StringDecryptor.Decrypt("nfgjpgnjaiekghlkigclkgjl", 1963365905));
			hsh[new PDFName(StringDecoder.StringDecryptor.Decrypt("gicgkjjgjkahgihhfjohhjfikimicjdjhjkj", 253715000))] = new PDFBoolean(true);
			hsh[new PDFName(StringDecoder.StringDecryptor.Decrypt("ahnb", 913906977))] = flag ? new PdfString2(StringDecoder.StringDecryptor.Decrypt("hnjngnaokmhommoopmfp", 1589172583), false) : new PdfString2(StringDecoder.StringDecryptor.Decrypt("oinimiejohljeick", 2066582815), false);

			System.Collections.Hashtable hshA = new System.Collections.Hashtable();
			hshA[new PDFName(StringDecoder.StringDecryptor.Decrypt("hnnk", 1940565393))] = new PdfString2(uri, false);
			hshA[new PDFName(StringDecoder.StringDecryptor.Decrypt("jjblllilpkplbkgm", 1417195845))] = new PDFName(StringDecoder.StringDecryptor.Decrypt("ohfgojmgojdhejkhpjbijjiilipigigj", 449930552));

			hsh[new PDFName(StringDecoder.StringDecryptor.Decrypt("ejmh", 982154318))] = new PDFDictionary(hshA);

			// Without the flag, the outer dictionary has no second inner entry.
			if (flag)
			{
				System.Collections.Hashtable hshB = new System.Collections.Hashtable();
				hshB[new PDFName(StringDecoder.StringDecryptor.Decrypt("mhdd", 1920545590))] = new PdfString2(uri, false);
				hshB[new PDFName(StringDecoder.StringDecryptor.Decrypt("hpbg", 736649640))] = new PdfString2(StringDecoder.StringDecryptor.Decrypt("gbpjfbgkjanklaeloall", 1963105958), false);

				hsh[new PDFName(StringDecoder.StringDecryptor.Decrypt("bgopahfachma", 820968970))] = new PDFDictionary(hshB);
			}

			AddDictionary(new PDFDictionary(hsh));
		}

		/// <summary>
		/// Appends a dictionary whose destination string is created with true as the second
		/// argument, unlike the strings in BuildAnnotationDictionary, which pass false.
		/// </summary>
		public void AddStringEntry(string destination)
		{
			System.Collections.Hashtable hsh = new System.Collections.Hashtable();
			hsh.Add(new PDFName(StringDecoder.StringDecryptor.Decrypt("lokpnacabajadppa", 791935639)), new PDFName(StringDecoder.StringDecryptor.Decrypt("dloicnfjaomjcndkfnkkbnbl", 1603243634)));
			hsh.Add(new PDFName(StringDecoder.StringDecryptor.Decrypt("khni", 1478855975)), new PDFName(StringDecoder.StringDecryptor.Decrypt("ocaiichimboi", 247955417)));
			hsh.Add(new PDFName(StringDecoder.StringDecryptor.Decrypt("kdaaedhaicoa", 1495465957)), new PdfString2(destination, true));
			PDFDictionary pdfDictDest = new PDFDictionary(hsh);
			// The parameterless constructor leaves Elements unset, so the list is created here on
			// first use.
			if (Elements == null)
			{
				Elements = new System.Collections.ArrayList();
			}
			Elements.Add(pdfDictDest);
		}

		/// <summary>
		/// Built the same way as AddStringEntry but with different fixed names and with uri as the
		/// string value; each call adds one more element.
		/// </summary>
		public void AddNamedEntry(string uri)
		{
			System.Collections.Hashtable hsh = new System.Collections.Hashtable();
			hsh.Add(new PDFName(StringDecoder.StringDecryptor.Decrypt("jjobllfcpkmcbkdd", 657595973)), new PDFName(StringDecoder.StringDecryptor.Decrypt("njemmllmkmcnmljnplaollho", 651543644)));
			hsh.Add(new PDFName(StringDecoder.StringDecryptor.Decrypt("cgcb", 1902711311)), new PDFName(StringDecoder.StringDecryptor.Decrypt("hgcllhjlniamfhhmegombhfnnhmnbhdofhkoghbp", 1697755677)));
			hsh.Add(new PDFName(StringDecoder.StringDecryptor.Decrypt("njjkdkal", 1239066963)), new PdfString2(uri, true));
			PDFDictionary pdfDictDest = new PDFDictionary(hsh);
			if (Elements == null)
			{
				Elements = new System.Collections.ArrayList();
			}
			Elements.Add(pdfDictDest);
		}

		/// <summary>
		/// Returns true only when a non-empty list was discarded. An empty list is kept and the
		/// method returns false. With Elements null, AddToDocument removes its link entry instead
		/// of writing objects.
		/// </summary>
		public bool TryReset()
		{
			if (Elements != null)
			{
				if (Elements.Count > 0)
				{
					Elements = null;
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// A null dictionary is ignored. Otherwise the dictionary is appended, so the call order
		/// sets the order in which CopyFrom chains the elements.
		/// </summary>
		internal void AddDictionary(PDFDictionary dictionary)
		{
			if (dictionary == null)
				return;

			if (Elements != null)
				Elements.Add(dictionary);
			else
			{
				Elements = new System.Collections.ArrayList();
				Elements.Add(dictionary);
			}

		}

		#endregion

		#region private base class Overridden Methods

		/// <summary>
		/// Runs the base setup first, then reads each resolved entry of annotDict into fields. The
		/// Handlers table is static and shared, and every key registered in it is left out of
		/// Attributes.
		/// </summary>
		internal override void InitializeDefaults(PDFDictionary annotDict, PDFPage page)
		{
			base.InitializeDefaults(annotDict, page);

			if (PDFAnnotation.Handlers == null)
			{
				PDFAnnotation.Handlers = new System.Collections.Hashtable();
			}
			PDFAnnotation.Handlers[StringDecoder.StringDecryptor.Decrypt("acmh", 254966751)] = new NullObject();

			// This key is removed before the scan, so it is neither parsed nor kept in Attributes.
			annotDict.dict.Remove(new PDFName(StringDecoder.StringDecryptor.Decrypt("pjdf", 139875151)));

			// Replaced on every call, so no attributes from an earlier dictionary remain.
			Attributes = new System.Collections.Hashtable();

			System.Collections.Hashtable hshActionDest = annotDict.dict;
			System.Collections.IDictionaryEnumerator dictEnumerator = hshActionDest.GetEnumerator();
			string key = string.Empty;
			// Each value passes through the reader's ResolveObject before it is checked; values
			// that resolve to NullObject are skipped entirely.
			while (dictEnumerator.MoveNext())
			{
				PDFObject obj_key = (PDFObject)dictEnumerator.Key;
				PDFObject obj = page.Document.reader.ResolveObject((PDFObject)hshActionDest[obj_key]);
				if (obj is NullObject)
				{
					continue;
				}

				if (obj_key is PDFName)
				{
					key = ((PDFName)obj_key).name;
				}

				if (key == StringDecoder.StringDecryptor.Decrypt("jmjdcpaeoohebpoepnfffomfiodgeokg", 1507277190))
				{
					// String entries have their markers stripped; a value of any other type makes
					// the cast throw InvalidCastException.
					Contents = ((PdfString2)obj).StripMarkers();
				}
				else if (key == StringDecoder.StringDecryptor.Decrypt("llinknpnemgojmnobmepmllpkmca", 640735336))
				{
					Subject = ((PdfString2)obj).StripMarkers();
				}
				else if (key == StringDecoder.StringDecryptor.Decrypt("hjdddjkd", 1222193993))
				{
					IconName = ((PdfString2)obj).StripMarkers();
				}
				else if (key == StringDecoder.StringDecryptor.Decrypt("pipg", 1803644745))
				{
					Flags = (ElementFlags)((PDFInteger)obj).GetInt();
				}
				else if (key == StringDecoder.StringDecryptor.Decrypt("ojfm", 106153290))
				{
					Title = ((PdfString2)obj).StripMarkers();
				}
				else if (key == StringDecoder.StringDecryptor.Decrypt("npda", 850658229))
				{
					PDFName modeName = obj as PDFName;
					if (modeName != null)
					{
						string val = modeName.GetString();
						// These three names map to Solid, Dashed and Beveled, matching the switch
						// in BuildAnnotation.
						if (val == StringDecoder.StringDecryptor.Decrypt("ecpe", 736644827))
						{
							mode = BorderStyle.Solid;
						}
						else if (val == StringDecoder.StringDecryptor.Decrypt("mlfe", 1972585837))
						{
							mode = BorderStyle.Dashed;
						}
						else if (val == StringDecoder.StringDecryptor.Decrypt("afjn", 1778768128))
						{
							mode = BorderStyle.Beveled;
						}
						else
						{
							mode = BorderStyle.None;
						}
					}
				}
				else if (key == StringDecoder.StringDecryptor.Decrypt("mbbomciohcpofdgp", 2005655754))
				{
					if (obj is PDFArray)
					{
						// A value that is not an array is ignored, so Bounds keeps its earlier
						// value.
						Bounds = PdfConverter.ToPageRectangle((PDFArray)obj, page);
					}
				}
				else if (key == StringDecoder.StringDecryptor.Decrypt("hjic", 596912212))
				{
					if (obj is PDFArray)
					{
						Tint = PdfConverter.ComponentsToColor(((PDFArray)obj).GetItems());
					}
				}
				else if (key == StringDecoder.StringDecryptor.Decrypt("ihbogiio", 388292918))
				{
					// The inner dictionary's keys are resolved one at a time, and only width,
					// style and dash entries are read from it.
					PDFDictionary borderDict = obj as PDFDictionary;
					if (borderDict != null)
					{
						System.Collections.IDictionaryEnumerator borderEnumerator = borderDict.dict.GetEnumerator();
						while (borderEnumerator.MoveNext())
						{
							PDFObject borderKey = (PDFObject)borderEnumerator.Key;
							PDFObject borderValue = page.Document.reader.ResolveObject((PDFObject)borderDict.dict[borderKey]);
							string borderKeyName = ((PDFName)borderKey).GetString();

							if (borderKeyName == StringDecoder.StringDecryptor.Decrypt("lfmn", 1745804292))
							{
								PDFInteger width = borderValue as PDFInteger;
								if (width != null)
								{
									// A width of zero or less still sets BorderWidth but leaves
									// IsReadOnly unchanged.
									BorderWidth = width.GetFloat();
									if (BorderWidth > 0f)
									{
										IsReadOnly = true;
									}
								}
							}
							else if (borderKeyName == StringDecoder.StringDecryptor.Decrypt("delk", 1617275632))
							{
								string style = ((PDFName)borderValue).GetString();
								if (style == StringDecoder.StringDecryptor.Decrypt("npcb", 799150777))
								{
									// A style name that matches neither branch leaves Border
									// unchanged.
									Border = ViewLayout.First;
								}
								else if (style == StringDecoder.StringDecryptor.Decrypt("lmgo", 1681122936))
								{
									Border = ViewLayout.Default;
								}
							}
							else if (borderKeyName == StringDecoder.StringDecryptor.Decrypt("kkjc", 1502030182))
							{
								PDFArray dashArray = borderValue as PDFArray;
								if (dashArray != null)
								{
									System.Collections.ArrayList dashItems = dashArray.GetItems();
									// Every dash item is cast to an integer, so a real-number
									// entry throws InvalidCastException.
									int[] dashes = new int[dashItems.Count];
									for (int index = 0; index < dashItems.Count; index++)
									{
										dashes[index] = ((PDFInteger)dashItems[index]).GetInt();
									}
									DashPattern = dashes;
								}
							}
						}
					}
				}
				else if (!PDFAnnotation.Handlers.ContainsKey(key))
				{
					Attributes[obj_key] = obj;
				}
			}

			// Both numbers are reset to 0, so the stored Properties dictionary keeps no object
			// number from the source file.
			annotDict.ObjectNumber = 0;
			annotDict.OriginalObjNo = 0;
			Properties = annotDict;
		}

		/// <summary>
		/// The base call fills Dict first; this method then adds a fixed name entry, sets the width
		/// in a border dictionary only if the base created one, and writes the mode name.
		/// </summary>
		internal override PDFAnnotation BuildAnnotation(PDFPage page)
		{
			base.BuildAnnotation(page);
			System.Collections.Hashtable hshA = Dict.dict;
			hshA[new PDFName(StringDecoder.StringDecryptor.Decrypt("emiidopinmgjmnnjonekcnlkemcl", 1508214897))] = new PDFName(StringDecoder.StringDecryptor.Decrypt("cbjgmcahochhicoh", 1809082566));

			PDFDictionary borderDict = hshA[new PDFName(StringDecoder.StringDecryptor.Decrypt("dbmkbcdl", 500345809))] as PDFDictionary;
			if (borderDict != null)
			{
				// Writes BorderWidth only when a width was set explicitly, so an annotation
				// without one gets width 0.
				if (IsReadOnly == true)
					borderDict.dict[new PDFName(StringDecoder.StringDecryptor.Decrypt("doae", 1465991308))] = new PDFReal(BorderWidth);
				else
					borderDict.dict[new PDFName(StringDecoder.StringDecryptor.Decrypt("bllg", 1814653786))] = new PDFReal(0f);
			}

			string modeName;
			// The reverse of the mapping in InitializeDefaults; None and any other value fall to
			// the default name.
			switch (mode)
			{
				case BorderStyle.Solid:
					modeName = StringDecoder.StringDecryptor.Decrypt("dkna", 1217400154);
					break;
				case BorderStyle.Dashed:
					modeName = StringDecoder.StringDecryptor.Decrypt("fgij", 730896406);
					break;
				case BorderStyle.Beveled:
					modeName = StringDecoder.StringDecryptor.Decrypt("okjn", 2018957662);
					break;
				default:
					modeName = StringDecoder.StringDecryptor.Decrypt("mfno", 775089422);
					break;
			}
			hshA[new PDFName(StringDecoder.StringDecryptor.Decrypt("cmmh", 512457850))] = new PDFName(modeName);

			return this;
		}

		/// <summary>
		/// Coordinates are converted before renumbering, and all elements must have new numbers
		/// before the chaining loop, because each link reads the next element's ObjectNumber.
		/// </summary>
		internal override void CopyFrom(PDFDocument sourceDocument, PDFDocument targetDocument)
		{
			if (Attributes != null)
			{
				System.Collections.IDictionaryEnumerator hshActionEnumerator = Attributes.GetEnumerator();
				PDFObject key;
				PDFObject destObj;
				while (hshActionEnumerator.MoveNext())
				{
					key = (PDFObject)hshActionEnumerator.Key;
					destObj = (PDFObject)Attributes[key];
					if (destObj != null)
					{
						// Remaps indirect references inside each kept attribute from source
						// numbering to target numbering.
						targetDocument.UpdateIndirectRefs((CstPDFDoc)sourceDocument, destObj, true);
					}
				}
			}

			// Coordinates are converted only when the source document has no reader.
			if (sourceDocument.reader == null && Elements != null && Elements.Count > 0)
			{
				ConvertCoordinates(targetDocument);
			}

			if (Elements != null && Elements.Count > 0)
			{
				for (int index = 0; index < Elements.Count; index++)
				{
					((PDFObject)Elements[index]).ObjectNumber = targetDocument.GetNewObjNo(sourceDocument, ((PDFObject)Elements[index]).OriginalObjNo);

					if (sourceDocument.reader != null)
					{
						targetDocument.UpdateIndirectRefs((CstPDFDoc)sourceDocument, (PDFObject)Elements[index], true);
					}
				}

				// Runs backwards and skips the last element, so each dictionary gets a reference
				// to the one after it. Example: elements numbered 12, 13 and 14 give 12→13 and
				// 13→14, and 14 gets no link.
				for (int index = Elements.Count - 1; index >= 0; index--)
				{
					if (index == Elements.Count - 1)
						continue;

					if (Elements[index] is PDFDictionary)
					{
						((PDFDictionary)Elements[index]).dict[new PDFName(StringDecoder.StringDecryptor.Decrypt("ckilglplgmgmplnm", 1645066324))] = new XRefEntry(((PDFDictionary)Elements[index + 1]).ObjectNumber,
							0, ((PDFDictionary)Elements[index + 1]).OriginalObjNo);
					}
				}
			}
		}

		/// <summary>
		/// Converts position numbers in one array per element to points for the target document. It
		/// skips elements without that array or without a particular name value. Which indices it
		/// converts depends on which name the array contains. Each converted index must hold a
		/// PDFReal, or the cast throws.
		/// </summary>
		private void ConvertCoordinates(PDFDocument targetDocument)
		{
			PDFName icNameKey = new PDFName(StringDecoder.StringDecryptor.Decrypt("nfhm", 259442457));

			for (int index = 0; index < Elements.Count; index++)
			{
				PDFDictionary hshAnnState = (PDFDictionary)Elements[index];
				PDFArray objColor = (PDFArray)hshAnnState.GetValue(icNameKey);

				if (objColor == null)
				{
					continue;
				}
				if (!hshAnnState.dict.ContainsValue(new PDFName(StringDecoder.StringDecryptor.Decrypt("fpjdkbbempheebpe", 169425326))))
				{
					continue;
				}

				targetDocument.pageTree.GetPage(destinationPageNumber);

				if (objColor.Items.Contains(new PDFName(StringDecoder.StringDecryptor.Decrypt("gncfenjfcnag", 1798263422))))
				{
					// Index 1 is a horizontal value converted to points. Index 2 is a vertical
					// value converted with the page height.
					objColor.Items[1] = new PDFReal(PdfConverter.ConvertToPoints(targetDocument.measurementUnit,
						(float)((PDFReal)objColor.Items[1]).ToSingle()));

					objColor.Items[2] = new PDFReal(PdfConverter.ConvertYFromUnits(targetDocument.measurementUnit,
						(float)((PDFReal)objColor.Items[2]).ToSingle(), targetDocument.GetPage(destinationPageNumber).PageHeight));
					continue;
				}
				else if (objColor.Items.Contains(new PDFName(StringDecoder.StringDecryptor.Decrypt("eciieepimegjhcnj", 2062649310))))
				{
					objColor.Items[1] = new PDFReal(PdfConverter.ConvertToPoints(targetDocument.measurementUnit,
						(float)((PDFReal)objColor.Items[1]).ToSingle()));

					objColor.Items[2] = new PDFReal(PdfConverter.ConvertYFromUnits(targetDocument.measurementUnit,
						(float)((PDFReal)objColor.Items[2]).ToSingle(), targetDocument.GetPage(destinationPageNumber).PageHeight));

					// Index 3 is measured back from the page's right edge; for example, a page
					// width of 612 and a value that converts to 72 points give 540.
					objColor.Items[3] = new PDFReal(targetDocument.GetPage(destinationPageNumber).PageWidth -
						PdfConverter.ConvertToPoints(targetDocument.measurementUnit, (float)((PDFReal)objColor.Items[3]).ToSingle()));

					objColor.Items[4] = new PDFReal(PdfConverter.ConvertToPoints(targetDocument.measurementUnit,
						(float)((PDFReal)objColor.Items[4]).ToSingle()));
					continue;
				}
				else if (objColor.Items.Contains(new PDFName(StringDecoder.StringDecryptor.Decrypt("ngbcniicfjpcehgd", 17834279)))
					|| objColor.Items.Contains(new PDFName(StringDecoder.StringDecryptor.Decrypt("ghkmgjbnojinjgpnkhgo", 1431882288))))
				{
					// In this case only index 1 is converted, as a horizontal value.
					objColor.Items[1] = new PDFReal(PdfConverter.ConvertToPoints(targetDocument.measurementUnit,
						(float)((PDFReal)objColor.Items[1]).ToSingle()));
					continue;
				}
				else if (!objColor.Items.Contains(new PDFName(StringDecoder.StringDecryptor.Decrypt("hkaihmhipmoi", 1305509985))))
				{
					// Here index 1 is treated as a vertical value, converted with the page height.
					objColor.Items[1] = new PDFReal(PdfConverter.ConvertYFromUnits(targetDocument.measurementUnit,
						(float)((PDFReal)objColor.Items[1]).ToSingle(), targetDocument.GetPage(destinationPageNumber).PageHeight));
					continue;
				}
			}
		}

		/// <summary>
		/// Points each element's destination array at the target page node's object, using the
		/// node's current and original numbers.
		/// </summary>
		internal override void PrepareDocument(PDFDocument targetDocument)
		{
			PDFName dest = new PDFName(StringDecoder.StringDecryptor.Decrypt("lihl", 783923015));
			PDFName nameS = new PDFName(StringDecoder.StringDecryptor.Decrypt("chel", 287814687));
			if (Elements == null)
			{
				return;
			}
			for (int index = 0; index < Elements.Count; index++)
			{
				PDFDictionary hshAnnState = (PDFDictionary)Elements[index];
				PDFArray arrDest = (PDFArray)hshAnnState.GetValue(dest);
				PDFName name = (PDFName)hshAnnState.GetValue(nameS);
				if (arrDest == null || name.GetString().Equals(StringDecoder.StringDecryptor.Decrypt("dgbeiiiekgpecigfcgnf", 1315586332)) || destinationPageNumber <= 0)
				{
					continue;
				}
				else
				{
					System.Collections.ArrayList arrayListDest = arrDest.GetItems();
					PDFNode node = targetDocument.pageTree.GetPage(destinationPageNumber);
					int refNo = node.Dictionary.ObjectNumber;
					// An existing leading reference is replaced. Otherwise a reference is inserted
					// at the front, so the array grows by one item.
					if (arrayListDest[0] is XRefEntry)
					{
						arrayListDest[0] = new XRefEntry(refNo, 0, node.Dictionary.OriginalObjNo);
					}
					else
					{
						arrayListDest.Insert(0, new XRefEntry(refNo, 0, node.Dictionary.OriginalObjNo));
					}
				}
			}
		}

		/// <summary>
		/// Links the annotation dictionary to the first element, which is the head of the chain
		/// built by CopyFrom. Each element's byte offset goes into the cross-reference table before
		/// the element is written, and bytesWritten then grows by the written length, so the next
		/// offset is correct.
		/// </summary>
		internal override void AddToDocument(PDFDocument targetDocument)
		{
			if (Elements != null && Elements.Count > 0)
			{
				Dict.dict[new PDFName(StringDecoder.StringDecryptor.Decrypt("mmfm", 142984587))] = new XRefEntry(
						((PDFDictionary)Elements[0]).ObjectNumber, 0,
						((PDFDictionary)Elements[0]).OriginalObjNo);

				for (int index = 0; index < Elements.Count; index++)
				{
					targetDocument.AddToCrossRefTable(targetDocument.bytesWritten,
								((PDFDictionary)Elements[index]).ObjectNumber);
					targetDocument.generations.Add(((PDFDictionary)Elements[index]).GenerationNumber);
					targetDocument.bytesWritten += targetDocument.writer.WriteObject
						                      ((PDFDictionary)Elements[index]);
				}
			}
			else
			{
				// With no elements, an entry is removed from the annotation dictionary instead, so
				// nothing links to objects that were never written.
				Dict.dict.Remove(new PDFName(StringDecoder.StringDecryptor.Decrypt("kdej", 1764070393)));
			}
		}

		#endregion
	}
}
