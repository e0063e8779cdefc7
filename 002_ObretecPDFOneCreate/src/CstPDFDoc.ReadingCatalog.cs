/*
 * Reads a loaded document's catalog. It sets the PDF version, keeps the viewer preferences, and
 * pulls a fixed set of catalog entries into the unknown-object pool through ReadUnknownObjs, so
 * they can be copied when the document is saved. It also turns page contents into renumbered
 * references, flattens a name tree into namedDestinations, and rebuilds the outline tree as
 * Bookmark objects. Indirect references are resolved through reader when needed. The recursive
 * walks carry a set of visited original object numbers, so a cycle in the file cannot loop
 * forever. Failures inside the walks are rethrown as PDFException with a resource message.
 */
using System;
using System.Text;
using System.ComponentModel;
using System.Collections;
using System.Collections.Generic;

using System.Windows.Forms;
using System.Drawing.Design;

namespace Obretec.PDFOneCreate
{	
	public abstract partial class CstPDFDoc: System.ComponentModel.Component
	{		
		/// <summary>
		/// Does nothing unless both reader and catalog are set; every lookup below goes through the
		/// catalog's hashtable, keyed by PDFName.
		/// </summary>
		internal void ParseCatalog()
		{
			if(reader != null && catalog != null)
			{	
				Hashtable catalogTable = catalog.Dict.GetTable();
				
				PDFName name = new PDFName(PdfConstants.VersionKey);
				if(catalogTable[name] != null)
				{	
					PDFObject evalObj = (PDFObject)catalogTable[name];
					// The version entry only counts when it is a name; any other type leaves
					// version unchanged.
					if(evalObj is PDFName)
					{
						if(((PDFName)evalObj).name == 
							"1.4")
						{
							version = PDFVersion.V1_4;
						}
						else if(((PDFName)evalObj).name == 
							"1.5")
						{
							version = PDFVersion.V1_5;
						}
						else if(((PDFName)evalObj).name == 
							string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1680856189)))
						{
							version = PDFVersion.V1_6;
						}
						else
						{
							// An unrecognised version name falls back to V1_5.
							version = PDFVersion.V1_5;
						}
					}
				}

				// When this entry is present, everything reachable from it is walked into the
				// pool.
				name = new PDFName(string.Intern(
					StringDecoder.StringDecryptor.Decrypt("", 392545482)));
				if(catalogTable[name] != null)
					ReadUnknownObjs((PDFObject)catalogTable[name]);

				// This entry is registered in the pool as a whole, but only the listed keys of its
				// dictionary are walked, not every value.
				name = new PDFName(string.Intern(
					StringDecoder.StringDecryptor.Decrypt("", 682674179)));
				if(catalogTable[name] != null)
				{
					PDFObject unknownObj = (PDFObject)catalogTable[name];
					// A reference is replaced by the loaded object, so the OriginalObjNo used
					// below belongs to the object itself.
					if(unknownObj is XRefEntry)
						unknownObj = reader.LoadObject(unknownObj.OriginalObjNo);

					AddToUnknownObjPool(this, unknownObj.OriginalObjNo);

					PDFDictionary unknownDict = unknownObj as PDFDictionary;
					if(unknownDict != null)
					{
						Hashtable unknownTable = unknownDict.dict;
						string[] unknownKeys = new string[]
						{
							string.Intern(StringDecoder.StringDecryptor.Decrypt("", 894093863)),
							string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1734811647)),
							string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1292551318)),
							string.Intern(StringDecoder.StringDecryptor.Decrypt("", 734234847)),
							string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1977398308)),
							string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1507165669)),
							string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1676492584)),
							string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1374134870)),
							string.Intern(StringDecoder.StringDecryptor.Decrypt("", 388879769)),
							string.Intern(StringDecoder.StringDecryptor.Decrypt("", 378715346))
						};

						foreach(string key in unknownKeys)
						{
							name = new PDFName(key);
							if(unknownTable[name] != null)
								ReadUnknownObjs((PDFObject)unknownTable[name]);
						}
					}
				}

				// Viewer preferences are kept as the resolved dictionary and are not pooled; a
				// value that is not a dictionary is ignored.
				name = new PDFName(PdfConstants.ViewerPreferencesKey);
				if(catalogTable[name] != null)
				{				
					PDFObject view = (PDFObject)catalogTable[name];		
					view = reader.ResolveObject(view);
					if(view is PDFDictionary )
						viewerPreferences = (PDFDictionary)view;

				}

				// Each listed catalog key that is present is walked recursively, pulling its
				// referenced objects into the pool.
				string[] catalogKeys = new string[]
				{
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 643389769)),
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 984277728)),
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1946812327)),
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1939627695)),
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1052049910)),
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 595939834)),
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 293028911)),
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1675767662)),
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1277353198)),
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 458216082)),
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1386509744)),
					string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1200156696))
				};

				foreach(string key in catalogKeys)
				{
					name = new PDFName(key);
					if(catalogTable[name] != null)
						ReadUnknownObjs((PDFObject)catalogTable[name]);
				}
			}
		}
	
		/// <summary>
		/// Returns null when there is no page tree or reader, and also when the page has no
		/// contents entry. Otherwise it returns one XRefEntry per content stream, with generation
		/// 0, carrying the new object number and the original one.
		/// </summary>
		internal ArrayList ReadPageStream(PDFPage page)
		{		
			if(pageTree != null)
			{
				if(reader != null)
				{
					ArrayList contents = null;

					PDFDictionary dict = page.Dictionary;
					PDFObject pageObj = dict.GetValue(new PDFName(
						PdfConstants.ContentsKey));
				
					pageObj = reader.ResolveObject(pageObj);

					try
					{
						if(pageObj != null)
						{				
							contents = new ArrayList();

							// A single stream becomes a one-entry list; an array of streams keeps
							// its order, and each item is resolved first.
							if(pageObj is PDFStream)
								contents.Add(new XRefEntry(pageObj.ObjectNumber, 0,
									pageObj.OriginalObjNo));

							else if(pageObj is PDFArray)
							{							
								foreach(PDFObject value in 
									((PDFArray)pageObj).GetItems())
								{									
									PDFObject resolved = reader.ResolveObject(value);
									contents.Add(new XRefEntry(resolved.ObjectNumber, 0,
										resolved.OriginalObjNo));
								}
							}
							else
								throw new PDFException(PdfConstants.ResourceStore.GetString(
									"PDFDOC_INVALID_STREAM_VALUE"));
						}
					}
					catch
					{
						// Every exception raised in the try, including the one for an unexpected
						// contents type, surfaces as this one message, so the original cause is
						// not passed on.
						throw new PDFException(PdfConstants.ResourceStore.GetString(
							"PDFDOC_PAGE_CONTENTS_ERROR"));
					}

					return contents;
				}
			}

			return null;
		}

		/// <summary>
		/// Null input does nothing; otherwise the resolved object must be a dictionary. The kids
		/// entry is walked as an intermediate node and the Dests entry as a flat key/value array.
		/// Both add to namedDestinations, which is created on first use and kept across calls.
		/// </summary>
		internal void ReadNamedDestinations(PDFObject dests)
		{
			if(dests == null)
				return;			

			dests = reader.ResolveObject(dests);
			PDFDictionary dest = dests as PDFDictionary;
			if(dest == null)
				throw new PDFException(PdfConstants.ResourceStore.GetString(
					"PDFDOC_PAGE_INVALID_OBJ_REFERENCE"));
			
			if(namedDestinations == null)
				namedDestinations = new PDFDictionary(new Hashtable());

			PDFObject kids = (PDFObject)dest.dict[new PDFName(string.Intern(
				StringDecoder.StringDecryptor.Decrypt("", 478250005)))];

			if(kids != null)
			{
				kids = reader.ResolveObject(kids);
				ProcessNamesTreeNode(kids, true);
			}

			PDFObject newDests = 
				(PDFObject)dest.dict[new PDFName(PdfConstants.DestsKey)];		
			
			if(newDests != null)
			{			
				newDests = reader.ResolveObject(newDests);
				ProcessNamesTreeNode(newDests, false);
			}
		}
		
		/// <summary>
		/// Starts a fresh visited set, so cycle detection covers a single traversal only.
		/// </summary>
		internal void ProcessNamesTreeNode(PDFObject kidsOrNames, bool isKids)
		{
			ProcessNamesTreeNode(kidsOrNames, isKids, new HashSet<long>());
		}

		/// <summary>
		/// A direct object always counts as a first visit. A reference counts once per original
		/// object number, because HashSet.Add returns false for a number already present.
		/// </summary>
		private static bool IsFirstVisit(PDFObject obj, HashSet<long> visited)
		{
			XRefEntry reference = obj as XRefEntry;
			return reference == null || visited.Add(reference.OriginalObjNo);
		}

		/// <summary>
		/// With isKids set, the array holds child nodes whose own kids and names entries are walked
		/// recursively with the shared visited set. Otherwise the array is a flat list of
		/// alternating keys and values.
		/// </summary>
		private void ProcessNamesTreeNode(PDFObject kidsOrNames, bool isKids,
			HashSet<long> visited)
		{
			PDFArray arr = kidsOrNames as PDFArray;

			if(arr == null)
				throw new PDFException(PdfConstants.ResourceStore.GetString(
					"PDFDOC_NAMESSET_NOT_INIT"));

			ArrayList obj = arr.Items;
			try
			{
				if(isKids)
				{
					foreach(PDFObject val in obj)
					{
						// A kid reached a second time by reference is skipped, which stops
						// reference cycles among tree nodes.
						if(!IsFirstVisit(val, visited))
							continue;

						PDFObject value = reader.ResolveObject(val);
						PDFDictionary dictValue = value as PDFDictionary;
						// Children that do not resolve to dictionaries are ignored.
						if(dictValue != null)
						{
							PDFObject kids = (PDFObject)dictValue.dict[new PDFName(
								PdfConstants.KidsKey)];

							if(kids != null)
							{
								kids = reader.ResolveObject(kids);
								ProcessNamesTreeNode(kids, true, visited);
							}
							
							PDFObject names = (PDFObject)dictValue.dict[new PDFName(
								PdfConstants.NamesKey)];
							if(names != null)
							{					
								names = reader.ResolveObject(names);
								ProcessNamesTreeNode(names, false, visited);
							}
						}
					}
				}
				else
				{
					PDFObject key;
					PDFObject val;
					IEnumerator items = obj.GetEnumerator();
					// Items are read in pairs: for [k1 v1 k2 v2] the loop runs twice. With an odd
					// count the second MoveNext fails and reading Current throws, which the catch
					// below reports as a node error.
					while(items.MoveNext())
					{
						key = (PDFObject)items.Current;
						items.MoveNext();
						val = (PDFObject)items.Current;

						key = reader.ResolveObject(key);							
						val = reader.ResolveObject(val);

						PDFDictionary valDict = val as PDFDictionary;
						// A value that is a dictionary is replaced by one of its entries. The
						// first key is preferred, and the second is used when the first is absent.
						if(valDict != null)
						{
							PDFObject destValue = valDict.GetValue(new PDFName(string.Intern(
								StringDecoder.StringDecryptor.Decrypt("", 354428302))));
							PDFObject otherValue = valDict.GetValue(new PDFName(string.Intern(
								StringDecoder.StringDecryptor.Decrypt("", 119247139))));

							if(destValue != null)
								val = reader.ResolveObject(destValue);
							else
								val = reader.ResolveObject(otherValue);
						}
															
						// A repeated key overwrites the earlier value, so the last pair in
						// traversal order wins.
						namedDestinations.dict[key] = val;
					}	
				}
			}				
			catch(Exception e)
			{					
				// The underlying exception's message is appended to the resource text.
				throw new PDFException(PdfConstants.ResourceStore.GetString(
					"PDFDOC_NAMESSET_NAME_NODE_ERROR") + e.Message );
			}				
		}
	
		/// <summary>
		/// Builds the outline starting at outlineNode; a null parent attaches the first level to
		/// the bookmark root.
		/// </summary>
		internal void BuildBookmarkTree(PDFDictionary outlineNode, 
			Bookmark parent)
		{
			BuildBookmarkTree(outlineNode, parent, new HashSet<long>());
		}

		/// <summary>
		/// Does nothing without a reader. The bookmark is attached before any recursion. The next
		/// sibling is handled before this node's first child, so each sibling adds one call level,
		/// and a long list of siblings means a deep call stack.
		/// </summary>
		private void BuildBookmarkTree(PDFDictionary outlineNode, 
			Bookmark parent, HashSet<long> visited)
		{		
			if(reader == null)
				return;
			
			try
			{
				//parse colour, flags, title, action, destination, "next" 
				//and "first" entries of the outline node
				PDFObject colour = reader.ResolveObject(outlineNode.GetValue(
					new PDFName("B"))); 					

				PDFObject flags = reader.ResolveObject(outlineNode.GetValue(
					new PDFName("F")));

				// The title must resolve to a PdfString2; any other value makes the cast throw and
				// ends the whole build with the bookmark error.
				String title = ((PdfString2)reader.ResolveObject(
					outlineNode.GetValue(new PDFName(
					PdfConstants.TitleKey)))).StripMarkers();

				PDFObject action = outlineNode.GetValue(new PDFName(
					PdfConstants.ActionShortKey));

				PDFObject dest = outlineNode.GetValue(new PDFName(string.Intern(
					StringDecoder.StringDecryptor.Decrypt("", 822603860))));

				PDFObject next = outlineNode.GetValue(
					new PDFName(PdfConstants.NextKey));				

				PDFObject first = outlineNode.GetValue(
					new PDFName(PdfConstants.FirstKey));

				Bookmark bookmark = new Bookmark(title);

				// A colour is applied only when it is an array of components, and flags only when
				// they are an integer.
				if(colour != null)
				{
					PDFArray rgb;
					if((rgb = colour as PDFArray) != null)
					{
						bookmark.TextColor = 
							PdfConverter.ComponentsToColor(rgb.Items);
					}
				}

				if(flags != null)
				{
					PDFInteger flag;
					if((flag = flags as PDFInteger) != null)
					{
						bookmark.Style = 
							(LinkFlags)flag.GetInt();
					}
				}

				// The action chain is followed through Bookmark.NextKey in each action dictionary.
				// It stops at a non-dictionary or at a reference already seen in this chain. When
				// an action is present, the dest entry is ignored.
				if(action != null)
				{
					//follow the chain of actions
					HashSet<long> visitedActions = new HashSet<long>();
					while(action != null)
					{
						if(!IsFirstVisit(action, visitedActions))
							break;

						action = reader.ResolveObject(action);
						PDFDictionary actDict = action as PDFDictionary;
						if(actDict == null)
							break;

						PDFObject actD = actDict.GetValue(new PDFName(
							PdfConstants.DestKey));
						// When GetDestArray returns a value, it is written back into the action
						// dictionary, replacing the original dest entry before the dictionary is
						// added.
						actD = GetDestArray(reader.ResolveObject(actD));

						if(actD != null)
							actDict.dict[new PDFName(
								PdfConstants.DestKey)] = actD;

						bookmark.AddDictionary(actDict);
						action = actDict.GetValue(Bookmark.NextKey);
					}
				}
				else
				{
					// Without an action, a dest that GetDestArray turns into an array is converted
					// by ProcessDestination.
					dest = GetDestArray(reader.ResolveObject(dest));

					if(dest != null)
						bookmark.AddDictionary(
							ProcessDestination((PDFArray)dest));
				}

				//add to parent bookmark if parent exists else, bookmarkroot
				if(parent != null)
				{					
					AddBookmark(bookmark, parent);
				}
				else
				{
					AddBookmark(bookmark, GetBookmarkRoot());					
				}

				//find "next" entry and call this method recursively.
				if(next != null)
				{					
					// next and first share the visited set with the whole tree, so a node reached
					// twice by reference is built only once.
					if(IsFirstVisit(next, visited))
					{
						next = reader.ResolveObject(next);
						// Siblings keep the same parent. The cast fails if next does not resolve
						// to a dictionary, and that failure also becomes the bookmark error.
						BuildBookmarkTree((PDFDictionary)next, parent, visited);
					}
				}

				//find "first" entry and call this method recursively
				//with this bookmark as parent.
				if(first != null)
				{
					if(IsFirstVisit(first, visited))
					{
						first = reader.ResolveObject(first);
						BuildBookmarkTree((PDFDictionary)first, bookmark, visited);
					}
				}
			}
			catch
			{
				// Exceptions from nested calls are caught again at each level, so the caller
				// always sees this single message.
				throw new PDFException(PdfConstants.ResourceStore.GetString(
					"PDFDOC_BOOKMARK_COLLECTION_ERROR"));
			}
		}
	}
}
