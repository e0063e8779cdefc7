/*
 * Holds a document's pages in a tree of PageTreeNode objects, where each node takes at most
 * maxChildren kids and new pages are kept at the same depth as existing ones. Insert appends below
 * currentNode and adds a new root when the root is full. Insert(index, n) and GetPage find a page
 * by counting pages down through searchIndex in FindPage. Pages flagged NeedsRewrite are neither
 * counted nor found. Before WriteTo, AssignObjectNumbers removes branches with no counted page and
 * numbers nodes level by level; NumberObjects is a separate preorder numbering.
 */
using System.Collections;

namespace Obretec.PDFOneCreate
{
	internal class PageTree : DocumentNodeBase
	{
		/// <summary>
		/// Node that the next appended page goes under; MoveToNonFullAncestor moves it up once it
		/// fills.
		/// </summary>
		private PDFNode
			currentNode;

		/// <summary>
		/// Result of FindPage. It is not cleared before a search, so a search that matches nothing
		/// leaves the earlier value in place.
		/// </summary>
		private PDFPage
			foundPage;

		/// <summary>
		/// One-based countdown: FindPage subtracts one for each counted page and stops matching at
		/// zero.
		/// </summary>
		private int
			searchIndex;

		private byte
			maxChildren = 10;

		/// <summary>
		/// Raised by each Insert, lowered by Delete, and reset from the tree by RecountPages.
		/// </summary>
		internal int
			pageCount;
		/// <summary>
		/// Counts pages visited by NumberObjects; when it reaches 2, the next non-tree node gets
		/// object number 1.
		/// </summary>
		internal int
			pagesWritten;

		/// <summary>
		/// Static, so it is shared by every PageTree instance; UpdateLeafFlags writes it and
		/// PruneEmptyBranches reads it.
		/// </summary>
		private static bool
			leafFound;

		public PageTree(PDFDocument doc)
			:
			base(doc)
		{
			node = null;
			currentNode = null;
			foundPage = null;
			searchIndex = 0;
			pageCount = 0;
		}

		public PageTree(PDFNode n, PDFDocument doc)
			:
			base(doc)
		{
			node = n;
			currentNode = null;
			foundPage = null;
			searchIndex = 0;
			pageCount = 0;
		}

		/// <summary>
		/// Follows only the first child at each level, so it assumes all branches are equally deep;
		/// for root→node→page it returns 2.
		/// </summary>
		private int GetDepth(PDFNode start)
		{
			int depth = 0;

			PDFNode current = start;

			while (current != null && current.Children != null && current.Children.Count != 0)
			{
				current = current.GetChild(0);

				depth++;
			}

			return depth;
		}

		/// <summary>
		/// Climbs from currentNode while nodes are full and stops at the root even if the root is
		/// full; Insert handles a full root by growing the tree.
		/// </summary>
		private void MoveToNonFullAncestor()
		{
			if (currentNode == null || currentNode == node)
				return;

			if (currentNode.Children.Count < maxChildren)
				return;

			currentNode = currentNode.Parent;

			MoveToNonFullAncestor();
		}

		/// <summary>
		/// Preorder walk. With searchIndex 3, the third counted page sets foundPage. The walk
		/// continues afterwards, but searchIndex goes negative, so it never matches again.
		/// </summary>
		private void FindPage(PDFNode start)
		{
			if (start == null)
				return;

			int count = 0;

			PDFPage page = start as PDFPage;

			if (page != null && !page.NeedsRewrite)
			{
				searchIndex--;

				if (searchIndex == 0)
					foundPage = page;
			}

			if (start.Children != null)
				count = start.GetChildren().Count;

			for (int h = 0; h < count; h++)
			{
				FindPage(start.GetChild(h));
			}
		}

		/// <summary>
		/// A counted page returns 1 and ignores its own children; any other node returns the sum
		/// over its kids.
		/// </summary>
		internal int CountPages(PDFNode start)
		{
			if (start == null)
				return 0;

			int total = 0;

			int count = start.Children != null ? start.GetChildren().Count : 0;

			for (int h = 0; h < count; h++)
			{
				total += CountPages(start.GetChild(h));
			}

			PDFPage page = start as PDFPage;

			if (page != null && !page.NeedsRewrite)
				return 1;

			return total;
		}

		protected override void Insert(PDFNode n)
		{
			if (Document.docObjMaps == null)
				Document.docObjMaps = new System.Collections.Hashtable();

			if (n.Document != null && !Document.docObjMaps.ContainsKey(n.Document))
				Document.docObjMaps[n.Document] = new System.Collections.Hashtable();

			if (node == null)
			{
				node = new PageTreeNode();

				currentNode = node;
			}

			// Levels between currentNode and the pages below it; new branches are built to this
			// length so every page stays at one depth.
			int d = GetDepth(currentNode);

			if (currentNode == node)
			{
				// With an empty root, d is 0 and the page goes straight onto the root.
				if (currentNode.Children.Count < maxChildren)
				{
					// root still has room, extend a branch below it
					for (int c = 1; c < d; c++)
					{
						PDFNode child = new PageTreeNode();

						currentNode.AddChild(child);

						child.Parent = currentNode;

						currentNode = child;
					}
				}
				else
				{
					// root is full, grow the tree by one level
					PDFNode newRoot = new PageTreeNode();

					newRoot.AddChild(node);

					node.Parent = newRoot;

					PDFNode branch = newRoot;

					// Builds a chain of d new nodes below the new root. The page then sits at
					// depth d+1, which matches the old pages now that they are one level deeper.
					for (int i = 0; i < d; i++)
					{
						PDFNode child = new PageTreeNode();

						branch.AddChild(child);

						child.Parent = branch;

						branch = child;
					}

					currentNode = branch;

					node = newRoot;
				}
			}
			else
			{
				// If currentNode holds pages directly, d is 1 and no nodes are created.
				for (int p = 1; p < d; p++)
				{
					PDFNode child = new PageTreeNode();

					child.Parent = currentNode;

					currentNode.AddChild(child);

					currentNode = child;
				}
			}

			currentNode.AddChild(n);

			n.Parent = currentNode;

			// Moves up after filling a node, so the next Insert starts under a node that still has
			// room.
			MoveToNonFullAncestor();

			pageCount++;
		}

		protected override void Insert(int index, PDFNode n)
		{
			// Index is one-based. 0 is rejected, and so is any index more than one past the
			// counted pages.
			if (index == 0 || index - 1 > CountPages(node))
			{
				throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern("ObjectsContainer_InsertZero")));
			}

			if (n.Document == null)
				n.Document = Document;

			if (Document.docObjMaps == null)
				Document.docObjMaps = new System.Collections.Hashtable();

			if (!Document.docObjMaps.ContainsKey(n.Document))
				Document.docObjMaps[n.Document] = new System.Collections.Hashtable();

			searchIndex = index == pageCount + 1 ? pageCount : index;

			PDFNode r;

			if (node == null)
			{
				node = new PageTreeNode();

				currentNode = node;

				r = node;
			}
			else
			{
				FindPage(node);

				r = foundPage.GetParent();
			}

			int c = r.Children.Count;

			int d = 0;

			// Finds foundPage's slot in its parent; n is then inserted before it, taking its
			// position.
			while (d < c && r.GetChild(d) != foundPage)
			{
				d++;
			}

			if (index != pageCount + 1)
				r.InsertChild(d, n);
			else
				r.AddChild(n);

			pageCount++;
		}

		public override void Delete(int index)
		{
			pageCount--;
		}

		/// <summary>
		/// Leaves leafFound true when the subtree holds a counted page. Each child's call
		/// overwrites the flag, and the loop stops at the first child that sets it.
		/// </summary>
		protected static void UpdateLeafFlags(PDFNode start)
		{
			if (start == null)
				return;

			PDFPage c = start as PDFPage;

			leafFound = c != null && !c.NeedsRewrite;

			int l = 0;

			if (start.Children != null)
			{
				l = start.Children.Count;
			}

			for (int h = 0; h < l; h++)
			{
				if (leafFound)
					break;

				UpdateLeafFlags(start.GetChild(h));
			}
		}

		private void PruneEmptyBranches(PDFNode start)
		{
			if (start == null || start is PDFPage)
				return;

			// Removes child tree nodes with no counted page; c-- re-checks the element that moves
			// into the freed slot.
			for (int c = 0; c < start.Children.Count; c++)
			{
				PDFNode b = start.GetChild(c);

				if (b is PDFPage)
					continue;

				UpdateLeafFlags(b);

				if (!leafFound)
				{
					start.RemoveChild(c);

					c--;
				}

				leafFound = false;
			}

			// Recurses only into children that survived the first loop.
			for (int d = 0; d < start.Children.Count; d++)
			{
				PruneEmptyBranches(start.GetChild(d));
			}
		}

		public PDFPage GetPage(int index)
		{
			// Only an index above pageCount is rejected here.
			if (index > pageCount)
			{
				throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern("ObjectsContainer_UnknownPageIndex")));
			}

			searchIndex = index;

			FindPage(node);

			return foundPage;
		}

		internal void AssignObjectNumbers()
		{
			if (node == null)
				return;

			// Pruning comes first, so empty branches receive no object numbers.
			PruneEmptyBranches(node);

			ArrayList b = new System.Collections.ArrayList();

			ArrayList c = new System.Collections.ArrayList();

			PDFPage d = null;

			// The second page's number is requested before the root's, and it is skipped in the
			// later loops so it is not numbered twice.
			if (pageCount > 1)
			{
				d = GetPage(2);

				d.ObjectDictionary.ObjectNumber = Document.GetNewObjNo(d.Document, d.ObjectDictionary.OriginalObjNo);
			}

			node.Dictionary.ObjectNumber = Document.GetNewObjNo(Document, node.ObjectDictionary.OriginalObjNo);

			for (int e = 0; e < node.Children.Count; e++)
			{
				if (node.Children[e] is PDFPage)
				{
					PDFPage f = (PDFPage)node.Children[e];

					if (!f.NeedsRewrite && !f.Equals(d))
					{
						f.Dictionary.ObjectNumber = Document.GetNewObjNo(f.Document, f.ObjectDictionary.OriginalObjNo);
					}

					f.OnAttach(Document);
				}
				else if (node.Children[e] is PageTreeNode)
				{
					PDFNode i = (PDFNode)node.Children[e];

					i.ObjectDictionary.ObjectNumber = Document.GetNewObjNo(i.Document, i.ObjectDictionary.OriginalObjNo);

					b.Add(i);
				}
			}

			// Each pass handles two levels, swapping between lists b and c. Pages that need a
			// rewrite keep their number but still get OnAttach.
			for (int m = 0; m < GetDepth(node) - 1; m++)
			{
				PDFNode n = null;

				// number the kids of the nodes collected in b, gather their tree nodes in c
				for (int p = 0; p < b.Count; p++)
				{
					if (b[p] == null)
						continue;

					n = (PDFNode)b[p];

					for (int r = 0; r < n.Children.Count; r++)
					{
						if (n.Children[r] is PageTreeNode)
						{
							PDFNode s = (PDFNode)n.Children[r];

							s.Dictionary.ObjectNumber = Document.GetNewObjNo(s.Document, s.ObjectDictionary.OriginalObjNo);

							c.Add(s);
						}
						else
						{
							PDFPage w = (PDFPage)n.Children[r];

							if (!w.Equals(d) && !w.NeedsRewrite)
							{
								PDFNode x = (PDFNode)n.Children[r];

								x.Dictionary.ObjectNumber = Document.GetNewObjNo(x.Document, x.ObjectDictionary.OriginalObjNo);
							}

							w.OnAttach(Document);
						}
					}
				}

				b.Clear();

				// number the kids of the nodes collected in c, gather their tree nodes in b
				for (int y = 0; y < c.Count; y++)
				{
					if (c[y] == null)
						continue;

					n = (PDFNode)c[y];

					for (int an = 0; an < n.Children.Count; an++)
					{
						if (n.Children[an] is PDFPage)
						{
							PDFPage ao = (PDFPage)n.Children[an];

							if (!ao.Equals(d) && !ao.NeedsRewrite)
							{
								PDFNode ap = (PDFNode)n.Children[an];

								ap.Dictionary.ObjectNumber = Document.GetNewObjNo(ap.Document, ap.ObjectDictionary.OriginalObjNo);
							}

							ao.OnAttach(Document);
						}
						else
						{
							PDFNode aq = (PDFNode)n.Children[an];

							aq.Dictionary.ObjectNumber = Document.GetNewObjNo(aq.Document, aq.ObjectDictionary.OriginalObjNo);

							b.Add(((PDFNode)c[y]).Children[an]);
						}
					}
				}

				c.Clear();
			}
		}

		/// <summary>
		/// Attaches every child of a node before descending, so each sibling group is attached
		/// together.
		/// </summary>
		public void WriteNodeTree(PdfWriter writer, PDFNode start)
		{
			int l = 0;

			if (start.Children != null)
			{
				l = start.GetChildren().Count;
			}

			int h;
			for (h = 0; h < l; h++)
			{
				if (start.GetChild(h) is PageTreeNode)
				{
					((PageTreeNode)start.GetChild(h)).AttachToDocument(Document);
				}

				if (start.GetChild(h) is PDFPage)
				{
					((PDFPage)start.GetChild(h)).AttachToDocument(Document);
				}
			}

			for (h = 0; h < l; h++)
			{
				WriteNodeTree(writer, start.GetChild(h));
			}
		}

		internal void WriteTo(PdfWriter writer)
		{
			PDFNode o;

			int i;

			if (node != null)
			{
				System.Collections.ArrayList
					a;

				a = new System.Collections.ArrayList();

				for (i = 0; i < node.Children.Count; i++)
				{
					o = node.GetChild(i);

					if (o is PDFPage && ((PDFPage)o).NeedsRewrite)
						continue;

					// Kids lists the root's direct children only, skipping pages that need a
					// rewrite.
					a.Add((object)new XRefEntry(o.Dictionary.ObjectNumber, 0, o.Dictionary.OriginalObjNo));
				}

				node.Dictionary.dict[(object)new PDFName(string.Intern("Count"))] = (object)new PDFInteger(CountPages(node));

				node.Dictionary.dict[(object)new PDFName(string.Intern("Kids"))] = (object)new PDFArray(a);

				PageTreeNode.RemoveReservedKeys(node.ObjectDictionary);

				// The cross-reference offset is taken before the write, and the written length is
				// added afterwards.
				Document.AddToCrossRefTable(Document.bytesWritten, node.Dictionary.ObjectNumber);

				Document.generations.Add((object)node.Dictionary.GenerationNumber);

				Document.bytesWritten += writer.WriteObject(node.Dictionary);

				WriteNodeTree(writer, node);
			}
		}

		public override void AddNode(PDFNode node)
		{
			Insert(node);
		}

		public override void AddNode(PDFNode node, int index)
		{
			Insert(index, node);
		}

		internal void NumberObjects(PDFNode start)
		{
			if (start == null)
				return;

			// The check runs before pagesWritten is raised. If pages A and B were numbered first,
			// the next non-tree node visited gets number 1, and objectRun does not advance for it.
			if (pagesWritten == 2 && !(start is PageTreeNode))
			{
				int originalNumber = start.ObjectDictionary.OriginalObjNo;

				Document.AddToDocObjMap(start.Document, originalNumber, 1);

				start.ObjectDictionary.ObjectNumber = 1;

				start.ObjectDictionary.GenerationNumber = 0;
			}
			else
			{
				int originalNumber = start.ObjectDictionary.OriginalObjNo;

				// Otherwise numbers are taken in sequence from Document.objectRun in preorder.
				int objectNumber = Document.objectRun;

				Document.AddToDocObjMap(start.Document, originalNumber, objectNumber);

				start.ObjectDictionary.ObjectNumber = objectNumber;

				start.ObjectDictionary.GenerationNumber = 0;

				Document.objectRun++;
			}

			PDFPage a = start as PDFPage;

			if (a != null)
			{
				a.OnAttach(Document);

				pagesWritten++;
			}

			int l = start.Children != null ? start.GetChildren().Count : 0;

			for (int h = 0; h < l; h++)
			{
				NumberObjects(start.GetChild(h));
			}
		}

		internal void RecountPages()
		{
			pageCount = CountPages(node);
		}
	}
}
