/*
 * Maps object numbers from source documents to numbers in the document being written, rewrites
 * references inside copied object graphs, and stamps pages with rotated text and highlight
 * annotations. GetNewObjNo looks in a per-source map in docObjMaps and, for an unmapped number,
 * takes the next value of objectRun and records it through AddToDocObjMap. While
 * writingUnknownObjs is set, the same call also loads the source object, renumbers its references
 * through UpdateIndirectRefs (which calls back into GetNewObjNo), writes it and logs its byte
 * offset with AddToCrossRefTable. The destination helpers turn explicit or named destinations into
 * go-to action dictionaries.
 */
using System;
using System.Drawing;
using System.Collections;

namespace Obretec.PDFOneCreate
{
  
	public abstract partial class CstPDFDoc : System.ComponentModel.Component
	{
    #region utility methods
    
    /// <summary>
    /// Returns a clone of an explicit destination array, or of the array that a named destination
    /// (a PdfString2) maps to in namedDestinations. A name with no entry yields a one-element array
    /// holding a NullObject. A name mapped to a NullObject, or a dest that is neither array nor
    /// string, yields an empty array. It throws when there is no named-destination table, or when
    /// the name maps to something other than an array or NullObject.
    /// </summary>
    internal PDFArray GetDestArray(PDFObject dest)
    {
      PDFArray destArray = dest as PDFArray;
      if (destArray == null && dest is PdfString2)
      {
        if (namedDestinations==null)
          throw new PDFException(PDFException.InvalidDestObject);
        if (namedDestinations.GetValue(dest) == null)
        {
          ArrayList list = new ArrayList();
          list.Add(new NullObject());
          return new PDFArray(list);
        }
        PDFObject value = namedDestinations.GetValue(dest);
        if (!(value is NullObject))
        {
          destArray = value as PDFArray;
          if (destArray == null)
            throw new PDFException(PdfConstants.ResourceStore.GetString(PDFException.InvalidDestObject));
        }
      }
      if (destArray != null)
        return (PDFArray)destArray.Clone();
      return new PDFArray(new ArrayList());
    }

    /// <summary>
    /// Wraps a destination in an action dictionary with /Type /Action and /D. /S comes from the
    /// first element: an integer page number gives GoToR, an indirect page reference (XRefEntry)
    /// gives GoTo, and any other element, or an empty array, leaves /S out.
    /// </summary>
    internal static PDFDictionary ProcessDestination(PDFArray dest)
    {
      Hashtable hash = new Hashtable();
      hash[new PDFName("Type")]=new PDFName("Action");
      hash[new PDFName("D")]=dest;
      ArrayList list = dest.GetItems();
      if (list.Count>0)
      {
        PDFObject first = (PDFObject)list[0];
        if (first is PDFInteger)
          hash.Add(new PDFName("S"),new PDFName("GoToR"));
        else if (first is XRefEntry)
          hash.Add(new PDFName("S"),new PDFName("GoTo"));
      }
      return new PDFDictionary(hash);
    }

    internal void UpdateIndirectRefs(CstPDFDoc originDoc, PDFObject obj)
    {
      this.UpdateIndirectRefs(originDoc,obj,false);
    }

    /// <summary>
    /// Walks dictionaries, arrays and stream dictionaries depth first, visiting only containers and
    /// references. It replaces each XRefEntry's ObjectNumber with its number in this document and
    /// leaves OriginalObjNo untouched. Running it again gives the same numbers, because a mapped
    /// old number keeps its new one. With addToUnknowList, each reference it meets is also recorded
    /// in unknownObjPool.
    /// </summary>
    internal void UpdateIndirectRefs(CstPDFDoc originDoc, PDFObject obj, bool addToUnknowList)
    {
      if (obj is XRefEntry)
      {
        if(addToUnknowList)
          AddToUnknownObjPool(originDoc,obj.OriginalObjNo);
        obj.ObjectNumber = GetNewObjNo(originDoc, obj.OriginalObjNo);
      }
      else if (obj is PDFStream)
      {
        PDFStream sm = obj as PDFStream;
        // /Length is removed before the walk, so an indirect length object is not pulled into the
        // new numbering.
        sm.StreamDict.dict.Remove(new PDFName("Length"));
        this.UpdateIndirectRefs(originDoc, sm.StreamDict, addToUnknowList);
      }
      else if (obj is PDFDictionary)
      {
        PDFDictionary dict = obj as PDFDictionary;
        foreach (PDFObject c in dict.dict.Values)
        {
          if (c is PDFArray || c is PDFDictionary || c is PDFStream || c is XRefEntry)
            this.UpdateIndirectRefs(originDoc, c, addToUnknowList);
        }
      }
      else if (obj is PDFArray)
      {
        PDFArray dest = obj as PDFArray;
        for (int i = 0; i < dest.Items.Count; i++)
        {
          PDFObject c = dest.Items[i] as PDFObject;
          if (c is PDFArray || c is PDFDictionary || c is PDFStream || c is XRefEntry)
            UpdateIndirectRefs(originDoc, c,addToUnknowList);
        }
      }
    }

    internal void DeleteObj(int oldObjNo)
    {
      if (oldObjNo != 0)
        return;
    }

    internal int GetPageNumberFromOldObjNum(XRefEntry refObj)
    {
      if (pageMap == null)
        return 0;
      // Page numbers are 1-based positions in pageMap, which holds original object numbers in page
      // order. A non-page gives IndexOf -1 and so 0. Example: with pageMap [12, 40, 7], object 40
      // gives page 2.
      return pageMap.IndexOf(refObj.OriginalObjNo)+1;
    }

    internal int GetPageNumberFromOldObjNum(int objNumber)
    {
      if (pageMap == null)
        return 0;
      return pageMap.IndexOf(objNumber)+1;
    }

    /// <summary>
    /// Keeps a table per source document (null meaning this one); 0 is ignored, and a repeated
    /// number overwrites its own key.
    /// </summary>
    internal void AddToUnknownObjPool(CstPDFDoc doc, int oldObjNo)
    {
      if (oldObjNo == 0)
        return;
      if (unknownObjPool == null)
      {
        unknownObjPool = new Hashtable();
      }
      if (doc == null)
        doc=this;
      if (unknownObjPool[doc]==null)
      {
        unknownObjPool[doc] = new Hashtable();
      }
      ((Hashtable)unknownObjPool[doc])[oldObjNo] = oldObjNo;
    }

    internal void AddToDocObjMap(CstPDFDoc doc, int oldObjNo, int newObjNo)
    {
      if (oldObjNo == 0)
        return;

      if (docObjMaps == null)
        docObjMaps = new Hashtable();
      if (doc == null)
        doc=this;
      if ((docObjMaps[doc]==null))
        docObjMaps[doc] = new Hashtable();
      Hashtable map = (Hashtable)docObjMaps[doc];
      
      // The first non-zero new number wins: a stored 0 may be replaced, and any other stored value
      // stays.
      if (map[oldObjNo]==null)
        map[oldObjNo] = newObjNo;
      else if ((int)map[oldObjNo] == 0)
        map[oldObjNo] = newObjNo;
      else 
        return;
    }

    internal int GetNewObjNo(CstPDFDoc doc, int oldObjNo)
    {
      if (doc == null)
        doc = this;
      if (docObjMaps == null)
        docObjMaps = new Hashtable();
      if (docObjMaps[doc] == null)
        docObjMaps[doc] = new Hashtable();
      int newObjNo = 0;
      if (docObjMaps != null && docObjMaps[doc] != null)
      {
        Hashtable map = (Hashtable)docObjMaps[doc];
        if (map[oldObjNo]!=null)
          newObjNo = (int)map[oldObjNo];
      }
      else
        throw new PDFException(PdfConstants.ResourceStore.GetString(Obretec.PDFOneCreate.PDFException.DocObjMapNull));

      // Example: with objectRun 15, old object 7 first gets 15 and objectRun becomes 16; later
      // calls for 7 return 15.
      if (newObjNo == 0)
      {
        newObjNo = objectRun;
        objectRun++;
        AddToDocObjMap(doc, oldObjNo, newObjNo);
        if (writingUnknownObjs)
        {
          // The nested GetNewObjNo only reads the mapping just stored.
          if (writtenObjs[GetNewObjNo(doc, oldObjNo)] == null)
          {
            PDFObject obj = doc.reader.LoadObject(oldObjNo);
            // Renumbering can allocate and write the objects this one refers to, so they reach the
            // output first. The offset is logged before the bytes are added, so it marks the start
            // of this object.
            this.UpdateIndirectRefs(doc, obj, false);
            obj.ObjectNumber=this.GetNewObjNo(doc,oldObjNo);
            AddToCrossRefTable(bytesWritten, obj.ObjectNumber);
            bytesWritten+=writer.WriteObject(obj);
          }
        }
      }

      if (newObjNo < 0)
        return 0;
      return newObjNo;
    }
    
    internal void AddToCrossRefTable(long bytesWritten, int objNo)
    {
      // Pads both lists with zeros up to index objNo; e.g. 3 entries and objNo 5 add indexes 3, 4
      // and 5. Only an empty or 0 slot takes the offset, so the first write of an object wins.
      while (offsetArray.Count < objNo + 1)
      {
        offsetArray.Add((long)0);
        generations.Add(0);
      }
      if (offsetArray[objNo] == null)
      {
        offsetArray[objNo] = (long)bytesWritten;
      }
      else if ((long)offsetArray[objNo] == 0)
      {
        offsetArray[objNo] = (long)bytesWritten;
      }
      return;
    }

    #endregion

    #region Marking Pages
      /// <summary>
      /// Draws two lines of text rotated 90 degrees near the left edge and -90 degrees near the
      /// right edge of the page, then adds a highlight annotation over each side.
      /// </summary>
      private static void Mark(Obretec.PDFOneCreate.PDFPage p)
      {
        PDFFont font1 = new PDFFont(StdType1Font.Helvetica,25);
        PDFFont font2 = new PDFFont(StdType1Font.Helvetica, 22);
        string str1 = string.Intern("John Sample");
        string str2 = string.Intern("For evaluation purposes only!");
        float w1 = font1.TextWidth(str1);
        float w2 = font2.TextWidth(str2);
        int size = 25;
        // Shrink the first font until its text fits the page height
        while (w1 > p.GetHeight(PDFMeasurementUnit.Points))
        {
          // Sizes go 25, 22, 19 and so on until the text fits; the result is clamped to at least
          // 3.
          size -= 3;
          font1 = new PDFFont(StdType1Font.Helvetica, size);
          w1 = font1.TextWidth(str1);
        }
        if (size < 3)
          size = 3;
        font1 = new PDFFont(StdType1Font.Helvetica, size);
        font2 = new PDFFont(StdType1Font.Helvetica, size - 2);

        float centerY = p.PageHeight / 2;
        float leftX = 40;
        float innerLeftX = leftX + 30;
        // Each box is page-wide and 40 points high, shifted left by half the page width, so its
        // centre sits at the chosen x and mid-height. On a 612-point page the centres are at x 40,
        // 70, 572 and 542, which is 40 and 70 points in from either edge.
        RectangleF r1 = new RectangleF(leftX - p.PageWidth / 2, centerY - 20, p.PageWidth, 40);
        RectangleF r2 = new RectangleF(innerLeftX - p.PageWidth / 2, centerY - 20, p.PageWidth, 40);
        float rightX = leftX + p.PageWidth - 80;
        RectangleF r3 = new RectangleF(rightX - p.PageWidth / 2, centerY - 20, p.PageWidth, 40);
        float innerRightX = innerLeftX + rightX - 100;
        RectangleF r4 = new RectangleF(innerRightX - p.PageWidth / 2, centerY - 20, p.PageWidth, 40);

        // Use text formatter and rectangle
        PDFTextFormatter tf = new PDFTextFormatter();
        tf.Alignment = PDFAlignment.Center;

        if (p.ExtraStream == null) 
          p.ExtraStream = new PDFStream();

        // Measurement is in points; red and blue text on both page edges
        p.DrawFormattedText(str1, r1, font1, tf, PDFMeasurementUnit.Points,
                                    System.Drawing.Pens.Red, (SolidBrush)System.Drawing.Brushes.Red, 90, p.ContentStream.Stream);
        p.DrawFormattedText(str2, r2, font1, tf, PDFMeasurementUnit.Points,
                                    System.Drawing.Pens.Blue, (SolidBrush)System.Drawing.Brushes.Blue, 90, p.ContentStream.Stream);

        p.DrawFormattedText(str1, r3, font1, tf, PDFMeasurementUnit.Points,
                                    System.Drawing.Pens.Red, (SolidBrush)System.Drawing.Brushes.Red, -90, p.ContentStream.Stream);
        p.DrawFormattedText(str2, r4, font1, tf, PDFMeasurementUnit.Points,
                                    System.Drawing.Pens.Blue, (SolidBrush)System.Drawing.Brushes.Blue, -90, p.ContentStream.Stream);
        
        // Keep the original measurement unit to restore it afterwards
        PDFMeasurementUnit munit= p.MeasurementUnit;
        p.MeasurementUnit = PDFMeasurementUnit.Points;
        
        // The annotation boxes span x 30 to 70 on the left and width-70 to width-30 on the right,
        // over the text columns. Their height is w2 + 30, where w2 was measured with the initial
        // 22-point font.
        RectangleF r5 = new RectangleF(30, p.PageHeight / 2 - w2 / 2, 40, w2 + 30);
        RectangleF r6 = new RectangleF(p.PageWidth - 70, p.PageHeight / 2 - w2 / 2, 40, w2 + 30);

        HighlightAnnotation a1 = new HighlightAnnotation(r5, BorderStyle.Solid);
        HighlightAnnotation a2 = new HighlightAnnotation(r6, BorderStyle.Solid);
        a1.AddStringEntry(str2);
        a2.AddStringEntry(str2);
        p.AddAnnotation(a1);
        p.AddAnnotation(a2);

        p.MeasurementUnit = munit;
      }

      private void Mark()
      {
        // A null or empty page list leaves the document unmarked.
        int[] array = PdfConverter.ParsePageNumbers(string.Intern("PAGE_RANGE"), pageTree.pageCount);
        if (array == null || array.Length == 0)
          return;
        for (int j = 0; j < array.Length; j++)
        {
          PDFPage p = GetPage(array[j]);
          Mark(p);
        }
      }
      #endregion
	}
}
