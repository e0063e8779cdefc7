/*
 * Builds a document's outline tree under a single root node and serializes it, either as ordinary
 * indirect objects or packed into an object stream. SetObjNum must run first: it numbers the root
 * from the document's object counter and, depth-first, prepares each descendant's outline objects.
 * Both Write overloads then fill the root dictionary with First, Last and Count entries, which
 * read those numbers, and write every node. The object-stream path accumulates the bytesWritten
 * and position fields across the root and all descendants, and nothing here resets them.
 */
using System;
using System.IO;
using System.Collections;
using System.Globalization;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// PDFBookmarkTree holds the outline (bookmark) tree of a document and
	/// writes it either as plain objects or into an object stream.
	/// </summary>
	[Serializable]
	internal class PDFBookmarkTree : DocumentNodeBase
	{
		/// <summary>
		/// Running byte offset within the object stream's data, where the next object's body
		/// begins.
		/// </summary>
		internal long bytesWritten;
		/// <summary>
		/// Index of the next object inside the object stream, stored per object in the document's
		/// objStreamPos.
		/// </summary>
		internal int position;

		internal PDFBookmarkTree(PDFDocument d)
		{
			if (node == null)
			{
				node = new Bookmark();
				node.Children = new ArrayList();
			}
			Document = d;
		}

		internal static PDFName COUNT = new PDFName("Count");
		internal static PDFName FIRST = new PDFName("First");
		internal static PDFName LAST = new PDFName("Last");

		#region Node
		/// <summary>
		/// Returns the object number of the following sibling, or -1 when n is the last child of
		/// its parent.
		/// </summary>
		internal static int Next(PDFNode n)
		{
            ArrayList resources = n.GetParent().GetChildren();
			int pos = resources.IndexOf(n);
            if (pos < resources.Count - 1)
				return ((PDFNode)resources[pos+1]).Dictionary.ObjectNumber;
			return -1;
		}

		internal static int First(PDFNode n)
		{
			ArrayList resources = n.GetChildren();
            if (resources.Count > 0)
            {
                PDFNode pPDFNode = (PDFNode)resources[0];
                if (pPDFNode != null)
                    return pPDFNode.Dictionary.ObjectNumber;
            }
			return -1;
		}

        internal static int Last(PDFNode n)
        {
            ArrayList resources = n.GetChildren();
            if(resources.Count > 0)
            {
                PDFNode pPDFNode = (PDFNode)resources[resources.Count-1];
                if (pPDFNode != null)
                    return pPDFNode.Dictionary.ObjectNumber;
            }
            return -1;
        }

		/// <summary>
		/// Only another PDFBookmarkTree is merged: its top-level bookmarks are appended to this
		/// root after their Document is set to the kid's Document; any other kid is ignored.
		/// </summary>
		internal override void AttachChild(DocumentNodeBase kid)
		{
			if (kid is PDFBookmarkTree)
			{
				ArrayList kids = kid.Node.GetChildren();
				if (null != kids)
				{
                    for (int i = 0; i < kids.Count; i++)
                    {
                        Bookmark child = (Bookmark)kids[i];
                        child.Document = kid.Document;
                        Node.Children.Add(child);
                    }
				}
			}
		}

		/// <summary>
		/// Counts every descendant, not n itself; e.g. a root with two children, one of which has
		/// three children, gives 2 + 0 + 3 = 5.
		/// </summary>
		internal static int Count(PDFNode n)
		{
			int count = 0;
			if (n != null)
			{
				int b = 0;
				if (n.Children != null)
				{
					b = n.GetChildren().Count;
					count += b;
				}
				for (int i = 0; i < b; i++)
					count += Count(n.GetChild(i));
			}
			return count;
		}

		internal void SetObjNum(PDFNode n)
		{
			// An outline whose root has no first child takes no object number, matching Write,
			// which then writes nothing.
			if (n != null && node.GetChild(0) != null)
			{
				if (n == node)
				{
					PDFDictionary pDictionary = n.ObjectDictionary;
                    PDFDocument pPDFDocument = Document;
                    // Post-increment: the root takes the current counter value and the counter
                    // moves on for later objects.
                    pDictionary.ObjectNumber = pPDFDocument.objectRun++;
					n.ObjectDictionary.GenerationNumber = 0;
				}
                int b = 0;
                if(n.Children != null)
                    b = n.GetChildren().Count;
				for (int i = 0; i < b; i++)
				{
					PDFNode t = n.GetChild(i);
					if (t != null)
					{
						((Bookmark)t).WriteOutlineObjects(Document);
						SetObjNum(t);
					}
				}
			}
		}


		/// <summary>
		/// Recurses before attaching, so each node's descendants are attached to the document
		/// before the node itself.
		/// </summary>
		internal void WriteNodes(PDFNode n)
		{
			if (n == null)
				return;
            int b = 0;
            if(n.Children != null)
                b =  n.GetChildren().Count;
			for (int i = 0; i < b; i++)
			{
				PDFNode t = n.GetChild(i);
				if (t != null)
				{
					WriteNodes(t);
					t.AttachToDocument(Document);
				}
			}
		}

		internal void Write()
		{
			if (node != null)
			{
				if (node.GetChild(0) == null)
					return;
				Hashtable h = Node.Dictionary.GetTable();
                if (h[new PDFName("Prev")] == null) h.Add(new PDFName("Prev"), new PDFName("Catalog"));
                else h[new PDFName("Prev")] = new PDFName("Catalog");
				int start = Node.GetChild(0).Dictionary.ObjectNumber;
                if (h[FIRST] == null) h.Add(FIRST, new XRefEntry(start, 0));
                else h[FIRST] = new XRefEntry(start, 0);
                int end = Node.GetChild(Node.GetChildren().Count - 1).Dictionary.ObjectNumber;
                if (h[LAST] == null) h.Add(LAST, new XRefEntry(end, 0));
                else h[LAST] = new XRefEntry(end, 0);
                if (h[COUNT] == null) h.Add(COUNT, new PDFInteger(Count(Node)));
                else h[COUNT] = new PDFInteger(Count(Node));
                int objNum = Node.Dictionary.ObjectNumber;
                // The offset is recorded before the write so the cross-reference entry points to
                // the start of the root object.
                Document.AddToCrossRefTable(Document.bytesWritten, objNum);
                Document.bytesWritten += Document.writer.WriteObject(Node.Dictionary);
				WriteNodes(Node);
			}
		}
		#endregion Node

		#region ObjStm
		internal void WriteNodes(PDFNode n, ObjectStreamBuilder objStm, PdfWriter w)
		{
			if (n == null)
				return;
            int b = 0;
            if(n.Children != null)
                b = n.GetChildren().Count;
			for (int i = 0; i < b; i++)
			{
				PDFNode t = n.GetChild(i);
				if (t == null)
					continue;
				String s;
				int objNum = t.ObjectDictionary.ObjectNumber;
				// Maps this object number to the object stream that holds it.
				Document.objStreamId[objNum] = objStm.SourceStream.ObjectNumber;
                Document.objStreamPos[objNum] = position++;
				// Each object adds an "objNum offset " pair to the stream's header buffer while
				// its body goes to the writer, so the pairs and bodies stay in the same order.
				// Pairs are written before recursing, so nodes are laid out parent first.
				s = objNum.ToString(CultureInfo.InvariantCulture) + ' ';
				objStm.buffer.Write(PdfConverter.StringToBytes(s), 0, s.Length);
				s = bytesWritten.ToString(CultureInfo.InvariantCulture) + ' ';
				objStm.buffer.Write(PdfConverter.StringToBytes(s), 0, s.Length);
				bytesWritten += ((Bookmark)t).WriteObject(Document, w);
				WriteNodes(t, objStm, w);
			}
		}

		internal void Write(ObjectStreamBuilder objStm)
		{
			if (node != null)
			{
				if (node.GetChild(0) == null)
					return;
				// Indexer assignment here adds or replaces each entry, unlike the check-then-Add
				// form in the plain Write.
				Hashtable h = node.Dictionary.dict;
                h[new PDFName("Prev")] = new PDFName("Catalog");
				int b = node.GetChild(0).ObjectDictionary.ObjectNumber;
                h[FIRST] = new XRefEntry(b, 0);
				int f = node.GetChild(node.GetChildren().Count - 1).ObjectDictionary.ObjectNumber;
                h[LAST] = new XRefEntry(f, 0);
                h[COUNT] = new PDFInteger(Count(node));
                int objNum = node.ObjectDictionary.ObjectNumber;
                Document.objStreamId[objNum] = objStm.SourceStream.ObjectNumber;
                Document.objStreamPos[objNum] = position++;
				String s;
                s = objNum.ToString(CultureInfo.InvariantCulture) + ' ';
                objStm.buffer.Write(PdfConverter.StringToBytes(s), 0, s.Length);
                s = bytesWritten.ToString(CultureInfo.InvariantCulture) + ' ';
                objStm.buffer.Write(PdfConverter.StringToBytes(s), 0, s.Length);
                // The root and all descendant bodies share this memory stream, which becomes the
                // object stream's data once the header pairs are in the buffer.
                MemoryStream ms = new MemoryStream();
				PdfWriter ser = new PdfWriter(ms);
                bytesWritten += node.ObjectDictionary.Write(ser);
                WriteNodes(node, objStm, ser);
				// Descendants plus the root; e.g. five descendants give an ObjectCount of 6.
				objStm.ObjectCount = Count(node) + 1;
                objStm.SetStreamData(ms);
			}
		}
		#endregion ObjStm
	}
}
