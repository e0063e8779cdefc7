/*
 * Writes an intermediate node of a PDF page tree as an object whose dictionary holds references to
 * its children and its parent plus a page count. AttachToDocument needs Parent and the children's
 * object numbers set beforehand. It records the object's offset in the cross-reference table and
 * then writes it.
 */
using System.Collections;

namespace Obretec.PDFOneCreate
{
    internal class PageTreeNode : PDFNode
    {
        public PageTreeNode()
        {
            // Both constructors start with an empty child list.
            Children = new ArrayList();
            ObjectDictionary.dict[new PDFName(StringDecoder.StringDecryptor.Decrypt(@"", 1551481542))] = 
                new PDFName(StringDecoder.StringDecryptor.Decrypt(@"", 392365450));
        }

        internal PageTreeNode(PDFDictionary d)
            : base(d)
        {
            Children = new ArrayList();
        }

        override internal void AttachToDocument(PDFDocument document)
        {
            int i;
            PDFNode child;

            ArrayList kidsReference = new ArrayList();

            for(i = 0; i < Children.Count; i++)
            {
                child = GetChild(i);
				
                if(child is PDFPage)
                {
                    // Pages flagged NeedsRewrite are left out of the child references.
                    if(((PDFPage)child).NeedsRewrite)
                        continue;
                }

                // Each kept child is referenced with generation 0.
                kidsReference.Add(new XRefEntry(child.Dictionary.ObjectNumber, 
                    0, child.Dictionary.OriginalObjNo));
            }

            // Strips the keys listed in CstPDFPage.inheritedKeys before the entries below are set.
            RemoveReservedKeys(ObjectDictionary);
                
            Dictionary.dict[new PDFName(StringDecoder.StringDecryptor.Decrypt(@"", 2084820710))] = 
            new XRefEntry(Parent.Dictionary.ObjectNumber, 
                0, Parent.Dictionary.OriginalObjNo);

            // The count comes from the document's page tree, evaluated for this node.
            Dictionary.dict[new PDFName(StringDecoder.StringDecryptor.Decrypt(@"", 1122004179))] = 
                new PDFInteger(document.pageTree.CountPages(this));

            Dictionary.dict[new PDFName(StringDecoder.StringDecryptor.Decrypt(@"", 1578078278))] = 
            new PDFArray(kidsReference);
			
            // The offset is recorded before writing, so it points to the start of this object;
            // bytesWritten then advances by the written length.
            document.AddToCrossRefTable(document.bytesWritten, 
                Dictionary.ObjectNumber);

            document.generations.Add(Dictionary.GenerationNumber);
            document.bytesWritten += 
                document.writer.WriteObject(Dictionary);
        }

        internal static void RemoveReservedKeys(
            PDFDictionary dictionary)
        {
            System.Collections.IEnumerator myEnumerator = 
                CstPDFPage.inheritedKeys.GetEnumerator();

            while(myEnumerator.MoveNext())
                dictionary.dict.Remove(myEnumerator.Current);
		
        }
    }
}
