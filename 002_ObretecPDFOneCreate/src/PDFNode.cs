/*
 * Provides the abstract base for PDF object nodes, each holding a dictionary of entries and an
 * ordered list of child nodes linked back through Parent. Adding, inserting and replacing a child
 * set that child's Parent to this node, so the tree can be walked in both directions. Subclasses
 * must implement AttachToDocument and may override OnAttach, AddChild and GetParent.
 */
using System;
using System.Windows.Forms;
using System.Collections;
using System.Resources;
using System.Text;
using System.Security.Cryptography;
using DevelopDotNet.Compression;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Base class for all PDF objects 
	/// </summary>
	abstract public class PDFNode
	{     
        /// <summary>
        /// Holds this node's entries; the parameterless constructor starts it empty, and the other
        /// constructor uses the caller's dictionary as given.
        /// </summary>
        internal PDFDictionary	 ObjectDictionary;		
        /// <summary>
        /// Ordered child nodes; null for nodes built from an existing dictionary until AddChild
        /// first creates the list.
        /// </summary>
        internal ArrayList	Children;		
        internal PDFNode	Parent;		
        internal PDFDocument Document = null;
		internal PDFNode()
		{
	        ObjectDictionary = new PDFDictionary(new Hashtable());
	        Children = new ArrayList();
	        Parent = null;
	        Document = null;
		}

		/// <summary>
		/// Leaves Children null, so InsertChild and ReplaceChild throw until AddChild has run.
		/// </summary>
		internal PDFNode(PDFDictionary d)
		{
			this.ObjectDictionary = d;
			Children = null;
	        Parent = null;
		}

		internal PDFDictionary Dictionary
		{
			get
			{
				return ObjectDictionary;
			}
			set
			{
				ObjectDictionary = value;
			}
		}
        
		internal virtual PDFNode GetParent()
		{
	        return Parent;
		}
        
		internal void SetParent(PDFNode parent)
		{
	        Parent = parent;
		}
        
		internal ArrayList GetChildren()
		{
	        return Children;
		}
        
		internal PDFNode GetChild(int index)
		{
	        if ( Children.Count < 1 )
	        {
	            return null;
	        }
	        return (PDFNode)Children[index];
		}

		/// <summary>
		/// Creates the list on first use, then appends the child at the end and sets its Parent to
		/// this node.
		/// </summary>
		internal virtual void AddChild(PDFNode child)
		{
	        if ( Children == null )
	        {
	            Children = new ArrayList();
	        }
	        Children.Add(child);
	        child.Parent = this;
		}
        
		/// <summary>
		/// Nodes from index onward shift up by one; a failed insert is rethrown as a PDFException
		/// whose message ends with the index.
		/// </summary>
		internal void InsertChild(int index, PDFNode obj)
		{
	        if ( Children == null )
	        {
	            throw new PDFException("Kids are uninitalized. Cannot insert element at index " +
	                    index + ".");
	        }
	        try
	        {
	            Children.Insert(index, obj);
	            obj.Parent = this;
	        } 
	        catch ( Exception e ) 
	        {
	            throw new PDFException(PdfConstants.ResourceStore.GetString("position") + index);
	        }
		}

		/// <summary>
		/// Does nothing when the child list was never created.
		/// </summary>
		internal void RemoveChild(int index)
		{
	        if ( Children != null )
	        {
	            try
	            {
	                Children.RemoveAt(index);
	            }
	            catch ( PDFException e )
	            {
	                throw new PDFException(PdfConstants.ResourceStore.GetString("illegalPos"));
	            }
	        }
		}
        
		internal void ReplaceChild(int index, PDFNode child)
		{
	        if ( Children == null )
	        {
	            throw new PDFException("Kids array not initialized. "
	                    + " New kid  cant be added.");
	        }
	        try
	        {
	            Children[index] = child;
	            child.Parent = this;
	        }
	        catch ( NullReferenceException e )
	        {
	             throw new PDFException(PdfConstants.ResourceStore.GetString("null"));
	        }
	        catch ( IndexOutOfRangeException  e )
	        {
	             throw new PDFException(PdfConstants.ResourceStore.GetString("range"));
	        }
		}

		internal virtual void OnAttach(PDFDocument document)
		{
	    }

		/// <summary>
		/// Each subclass supplies how it joins a document.
		/// </summary>
		abstract internal void AttachToDocument(PDFDocument document);
	}
}
