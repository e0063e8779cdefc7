/*
 * Loads an existing PDF through the reader into the document's model. Read runs the steps in
 * order: object scan and cross-reference table, security, then the catalog, whose entries the
 * page, name and bookmark readers depend on, and last the info dictionary. The page tree is built
 * recursively from /Kids, with a list of ancestor dictionaries used to skip cycles, and each
 * page's original object number goes into pageMap in page order. CheckPageCount gives drawing
 * calls a page when none exists.
 */
namespace Obretec.PDFOneCreate
{
	using System;
	using System.Text;
	using System.Windows.Forms;
	using System.ComponentModel;
	using System.Drawing.Drawing2D;
	using System.Collections;
	using System.Security;

	public abstract partial class CstPDFDoc : Component
	{
		/// <summary>
		/// Returns 1 when there is no reader or InitializeSecurity returns 1, and 0 after a full
		/// read. Security is set up before the catalog is read.
		/// </summary>
		internal int Read()
		{
			if (reader == null)
			{
				return 1;
			}
			reader.ScanForObjects(reader.FindStartXrefOffset());
			reader.BuildCrossRefTable();
			if (reader.InitializeSecurity(this) == 1)
			{
				return 1;
			}

			// Read Catalog
			ReadCatalog();
			//Build Page Tree
			ReadPageDicts();
			ReadNames();
			ReadBookmarks();
			//Parse catalog
			ParseCatalog();
			// An indirect info dictionary is loaded and stored back on the reader. Each known
			// entry is resolved and cast to PdfString2 with its markers stripped, so a value of
			// another type raises InvalidCastException.
			if (reader.InfoDictionary != null)
			{
				if (reader.InfoDictionary is XRefEntry)
				{
					reader.InfoDictionary = reader.LoadObject(reader.InfoDictionary.OriginalObjNo);
				}
				docInfo = new PDFDocInfo();
				if (reader.InfoDictionary is PDFDictionary)
				{
					if (((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Producer")] != null)
					{
						docInfo.SetProducer(((PdfString2)reader.ResolveObject((PDFObject)((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Producer")])).StripMarkers());
					}
					if (((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Title")] != null)
					{
						docInfo.Title = ((PdfString2)reader.ResolveObject((PDFObject)((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Title")])).StripMarkers();
					}
					if (((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Subject")] != null)
					{
						docInfo.Subject = ((PdfString2)reader.ResolveObject((PDFObject)((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Subject")])).StripMarkers();
					}
					if (((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Keywords")] != null)
					{
						docInfo.Keywords = ((PdfString2)reader.ResolveObject((PDFObject)((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Keywords")])).StripMarkers();
					}
					if (((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Creator")] != null)
					{
						docInfo.Creator = ((PdfString2)reader.ResolveObject((PDFObject)((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Creator")])).StripMarkers();
					}
					if (((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Author")] != null)
					{
						docInfo.Author = ((PdfString2)reader.ResolveObject((PDFObject)((PDFDictionary)reader.InfoDictionary).dict[new PDFName("Author")])).StripMarkers();
					}
				}
			}
			return 0;
		}

		/// <summary>
		/// The optional callback may change the password or stop loading. When loading continues, a
		/// password that fails authentication throws InvalidPassword; when it stops, the reader's
		/// security handler is dropped.
		/// </summary>
		internal void ValidatePassword(PdfReader2 reader, ref string password, ref bool continueLoading)
		{
			if(this.passwordCallback != null)
			{
				this.passwordCallback(this, ref password, ref continueLoading);
			}
			if(continueLoading)
			{
				reader.Security.Authenticate(password);
				if(reader.Security.IsAuthenticated == false)
				{
                    throw new PDFException(PdfConstants.ResourceStore.GetString("InvalidPassword"));
				}
			}
			else
			{
				reader.Security = null;
			}			
		}

		/// <summary>
		/// A missing /Pages leaves the document without pages, and a /Pages value that is not a
		/// dictionary throws CatalogParsingError. A root node is created only when no tree exists,
		/// under a lock on the document; an existing tree's root is reused. Pages are recounted
		/// after the build.
		/// </summary>
		internal void ReadPageDicts()
		{
			 if (reader == null)
				 return;
			PDFObject pageTreeObj = catalog.Dict.GetValue(new PDFName("Pages"));
			if (pageTreeObj == null)
			{
				return;
			}
			pageTreeObj = reader.ResolveObject(pageTreeObj);
			if (pageTreeObj is PDFDictionary)
			{
				lock (this)
				{
					if (pageTree == null)
					{
						pageTree = new PageTree((PDFDocument)this);
						pageTree.Node = new PageTreeNode();
						pageTree.Node.ObjectDictionary = (PDFDictionary)pageTreeObj;
					}
				}
				this.BuildPageTree(pageTree.Node);
				pageTree.RecountPages();
				return;
			}
            throw new PDFException(PdfConstants.ResourceStore.GetString("CatalogParsingError"));
		}

		internal void BuildPageTree(PDFNode parent)
		{
			ArrayList path = new ArrayList();
			// Seeding the path with the root's dictionary makes a kid that points back at the root
			// count as a cycle.
			path.Add(parent.ObjectDictionary);
			BuildPageTree(parent, path);
		}

		/// <summary>
		/// A kid counts as an ancestor if it is the same dictionary object or, when referenced
		/// indirectly, has the same original object number as an entry on the path.
		/// </summary>
		private static bool IsOnPagePath(ArrayList path, PDFObject kidRef, PDFDictionary kidDict)
		{
			foreach (PDFDictionary ancestor in path)
			{
				if (object.ReferenceEquals(ancestor, kidDict))
				{
					return true;
				}
				if (ancestor != null && kidRef is XRefEntry && ancestor.OriginalObjNo == kidRef.OriginalObjNo)
				{
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// Visits kids depth first. Kids are skipped if they don't resolve to a dictionary, lack a
		/// /Type name, or name a type other than Pages or Page (compared ignoring case). Each page
		/// reads its attributes, increments pageNumber and appends its original object number to
		/// pageMap.
		/// </summary>
		private void BuildPageTree(PDFNode parent, ArrayList path)
		{
			PDFDictionary parentDict = parent.ObjectDictionary;
			PDFObject kidsObj = parentDict.GetValue(new PDFName("Kids"));
			try
			{
				//If no kids found, just return.
				if (kidsObj == null)
				{
					return;
				}
				kidsObj = reader.ResolveObject(kidsObj);
				System.Collections.ArrayList kids = ((PDFArray)kidsObj).GetItems();
				System.Collections.IEnumerator ienum = kids.GetEnumerator();
				PDFDocument tempDoc = this as PDFDocument;
				while (ienum.MoveNext())
				{
					PDFObject tempObj = (PDFObject)ienum.Current;
					PDFObject kidRef = tempObj;
					tempObj = reader.ResolveObject(tempObj);

					if (tempObj is PDFDictionary == false)
					{
						continue;
					}

					PDFDictionary tempDict = (PDFDictionary)tempObj;
					if (IsOnPagePath(path, kidRef, tempDict))
					{
						//A node cannot be its own descendant.
						continue;
					}
					PDFObject nodeTypeObj = tempDict.GetValue(new PDFName("Type"));
					nodeTypeObj = reader.ResolveObject(nodeTypeObj);
					PDFName nodeType = nodeTypeObj as PDFName;

					PDFNode child = null;
					if (nodeType == null)
					{
						continue;
					}
					else if (string.Equals(nodeType.GetString(), "Pages", StringComparison.InvariantCultureIgnoreCase))
					{
						//This is a intermediatory node.
						child = new PageTreeNode();
					}
					else if (string.Equals(nodeType.GetString(), "Page", StringComparison.InvariantCultureIgnoreCase))
					{
						//This is a leaf node.
						child = new PDFPage();
					}
					else
					{
						continue;
					}

					child.ObjectDictionary = tempDict;
					child.Document = tempDoc;
					parent.AddChild(child);
					if (child is PDFPage)
					{
						((PDFPage)child).ReadPageAttributes(tempDoc);
						pageNumber++;

						pageMap.Add(((PDFPage)child).ObjectDictionary.OriginalObjNo);
					}
					// The kid is pushed before recursing and popped after, so the path holds only
					// ancestors; one dictionary reached through two separate branches is not
					// treated as a cycle.
					path.Add(tempDict);
					BuildPageTree(child, path);
					path.RemoveAt(path.Count - 1);
				}
			}
			catch (Exception e)
			{
                // Each level wraps its child's exception again, so the ErrorBuildingPageTree
                // prefix appears once for every enclosing level.
                throw new PDFException(PdfConstants.ResourceStore.GetString("ErrorBuildingPageTree") + e.Message);
			}
		}

		/// <summary>
		/// Only /Dests of the /Names dictionary is read. A missing, null or non-dictionary /Names,
		/// or a missing /Dests, is ignored.
		/// </summary>
		internal void ReadNames()
		{
			if (reader != null)
			{
				//Get name directory
				PDFObject namesObj = (PDFObject)catalog.Dict.dict[new PDFName("Names")];

				//Search for Dests Obj
				if (namesObj == null)
					return;
				if (namesObj is NullObject)
					return;

				namesObj = reader.ResolveObject(namesObj);
				PDFDictionary tempDict = namesObj as PDFDictionary;
				if (tempDict == null)
					return;
				PDFObject destsObj = (PDFObject)tempDict.dict[new PDFName("Dests")];
				if (destsObj != null)
				{
					ReadNamedDestinations(destsObj);
				}
			}
			else
			{
				return;
			}
		}

		/// <summary>
		/// Follows /Outlines to its /First item and builds the bookmark tree from there under the
		/// root, loading indirect entries by object number. A missing or null /Outlines, or a
		/// missing or non-dictionary /First, adds no bookmarks; any other /Outlines type throws
		/// CatalogParsingError.
		/// </summary>
		internal void ReadBookmarks()
		{
			if (reader != null)
			{
				PDFObject outlinesObj = (PDFObject)catalog.Dict.dict[new PDFName("Outlines")];
				if (outlinesObj != null)
				{
					if (outlinesObj is XRefEntry)
					{
						outlinesObj = reader.LoadObject(outlinesObj.OriginalObjNo);
					}
					if (outlinesObj is PDFDictionary)
					{
						PDFDictionary outlinesDict = (PDFDictionary)outlinesObj;
						PDFObject firstObj = (PDFObject)outlinesDict.dict[new PDFName("First")];
						if (firstObj == null)
						{
							return;
						}
						if (firstObj is XRefEntry)
						{
							firstObj = reader.LoadObject(firstObj.OriginalObjNo);
						}
						PDFDictionary firstDict = firstObj as PDFDictionary;
						if (firstDict != null)
						{
							BuildBookmarkTree(firstDict, null);
						}
						return;
					}
					else if (outlinesObj is NullObject)
					{
						return;
					}
					else
					{
						throw new PDFException(PdfConstants.ResourceStore.GetString("CatalogParsingError"));
					}
				}
			}
		}

        /// <summary>
        /// Creates the tree and adds a blank page when the tree has no root node, then makes page 1
        /// current if no page is current.
        /// </summary>
        internal void CheckPageCount()
        {
            if (this.pageTree == null)
            {
                this.pageTree = new PageTree((PDFDocument)this);
            }
            if (this.pageTree.Node == null)
            {
                PDFPage odp = new PDFPage();
                this.pageTree.AddNode(odp);
            }

            if (this.currentPageNo == 0)
            {
                this.currentPageNo = 1;
            }
        }


		/// <summary>
		/// A root catalog is required. An indirect one is loaded and stored back on the reader, and
		/// the catalog is built from a clone of that dictionary. A non-dictionary root throws
		/// NoCatalogDict.
		/// </summary>
		internal virtual void ReadCatalog()
		{
			if (reader != null)
			{
				if (reader.RootCatalog == null)
				{
					throw new PDFException("NoTrailerDict");
				}
				if (reader.RootCatalog is XRefEntry)
				{
					reader.RootCatalog = reader.LoadObject(reader.RootCatalog.OriginalObjNo);
				}
				if (reader.RootCatalog is PDFDictionary)
				{
					catalog = new PDFCatalog((PDFDictionary)reader.RootCatalog.Clone());
				}
				else
				{
					throw new PDFException(PdfConstants.ResourceStore.GetString("NoCatalogDict"));
				}
			}
		}
	}
}
