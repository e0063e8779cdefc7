/*
 * Defines a page type that forwards its overloads to CstPDFPage, plus two PDF values, an array and
 * an integer, that write themselves to the BinaryWriter held by a PdfWriter. Each value's Write
 * returns how much it added, so PDFArray.Write totals its items' counts plus its own two enclosing
 * bytes. Clone returns a new object, with arrays cloning each item in turn. An IOException from
 * the underlying writer becomes a PDFException carrying only its message.
 */
namespace Obretec.PDFOneCreate {
    using System;
    using Obretec.PDFOneCreate;
    
    
    /// <summary>
    /// Every overload fills omitted settings with defaults: Inches for the unit and 0 for the
    /// header, the footer and each margin. The PaperKind overloads pass the unit last, while the
    /// width and height overloads pass it third, before the header and footer heights, so the two
    /// base constructors take their arguments in different orders.
    /// </summary>
    public class PDFPage : Obretec.PDFOneCreate.CstPDFPage {
        
        public PDFPage() {
        }
        
        public PDFPage(System.Drawing.Printing.PaperKind pageSize) : 
                base(pageSize, 0F, 0F, 0F, 0F, 0F, 0F, Obretec.PDFOneCreate.PDFMeasurementUnit.Inches) {
        }
        
        public PDFPage(float width, float height) : 
                base(width, height, Obretec.PDFOneCreate.PDFMeasurementUnit.Inches, 0F, 0F, 0F, 0F, 0F, 0F) {
        }
        
        public PDFPage(float width, float height, Obretec.PDFOneCreate.PDFMeasurementUnit measurementUnit) : 
                base(width, height, measurementUnit, 0F, 0F, 0F, 0F, 0F, 0F) {
        }
        
        public PDFPage(System.Drawing.Printing.PaperKind pageSize, float pageLeftMargin, float pageTopMargin, float pageRightMargin, float pageBottomMargin) : 
                base(pageSize, 0F, 0F, pageLeftMargin, pageTopMargin, pageRightMargin, pageBottomMargin, Obretec.PDFOneCreate.PDFMeasurementUnit.Inches) {
        }
        
        public PDFPage(float width, float height, float pageLeftMargin, float pageTopMargin, float pageRightMargin, float pageBottomMargin) : 
                base(width, height, Obretec.PDFOneCreate.PDFMeasurementUnit.Inches, 0F, 0F, pageLeftMargin, pageTopMargin, pageRightMargin, pageBottomMargin) {
        }
        
        public PDFPage(System.Drawing.Printing.PaperKind pageSize, float pageLeftMargin, float pageTopMargin, float pageRightMargin, float pageBottomMargin, Obretec.PDFOneCreate.PDFMeasurementUnit measurementUnit) : 
                base(pageSize, 0F, 0F, pageLeftMargin, pageTopMargin, pageRightMargin, pageBottomMargin, measurementUnit) {
        }
        
        public PDFPage(float width, float height, float pageLeftMargin, float pageTopMargin, float pageRightMargin, float pageBottomMargin, Obretec.PDFOneCreate.PDFMeasurementUnit measurementUnit) : 
                base(width, height, measurementUnit, 0F, 0F, pageLeftMargin, pageTopMargin, pageRightMargin, pageBottomMargin) {
        }
        
        public PDFPage(System.Drawing.Printing.PaperKind pageSize, float pageHeaderHeight, float pageFooterHeight, float pageLeftMargin, float pageTopMargin, float pageRightMargin, float pageBottomMargin) : 
                base(pageSize, pageHeaderHeight, pageFooterHeight, pageLeftMargin, pageTopMargin, pageRightMargin, pageBottomMargin, Obretec.PDFOneCreate.PDFMeasurementUnit.Inches) {
        }
        
        public PDFPage(float width, float height, float pageHeaderHeight, float pageFooterHeight, float pageLeftMargin, float pageTopMargin, float pageRightMargin, float pageBottomMargin) : 
                base(width, height, Obretec.PDFOneCreate.PDFMeasurementUnit.Inches, pageHeaderHeight, pageFooterHeight, pageLeftMargin, pageTopMargin, pageRightMargin, pageBottomMargin) {
        }
        
        public PDFPage(System.Drawing.Printing.PaperKind pageSize, float pageHeaderHeight, float pageFooterHeight, float pageLeftMargin, float pageTopMargin, float pageRightMargin, float pageBottomMargin, Obretec.PDFOneCreate.PDFMeasurementUnit measurementUnit) : 
                base(pageSize, pageHeaderHeight, pageFooterHeight, pageLeftMargin, pageTopMargin, pageRightMargin, pageBottomMargin, measurementUnit) {
        }
        
        public PDFPage(float width, float height, float pageHeaderHeight, float pageFooterHeight, float pageLeftMargin, float pageTopMargin, float pageRightMargin, float pageBottomMargin, Obretec.PDFOneCreate.PDFMeasurementUnit measurementUnit) : 
                base(width, height, measurementUnit, pageHeaderHeight, pageFooterHeight, pageLeftMargin, pageTopMargin, pageRightMargin, pageBottomMargin) {
        }
    }
    
    internal class PDFArray : Obretec.PDFOneCreate.PDFObject {
        
        /// <summary>
        /// Every element must be a PDFObject, because Write and Clone cast each one and fail on
        /// anything else.
        /// </summary>
        internal System.Collections.ArrayList Items;
        
        public System.Collections.ArrayList GetItems() {
            return Items;
        }
        
        /// <summary>
        /// Keeps the given list itself, not a copy, so later changes by the caller show up in this
        /// array, and GetItems hands back that same list.
        /// </summary>
        public PDFArray(System.Collections.ArrayList arrayList) {
            this.Items = arrayList;
        }
        
        /// <summary>
        /// A null array yields an empty list rather than a null one, and each int becomes its own
        /// PDFInteger in the same order.
        /// </summary>
        public PDFArray(int[] array) {
            this.Items = new System.Collections.ArrayList();
            if ((array != null)) {
                for (int i = 0; (i < array.Length); i = (i + 1)) {
                    Items.Add(new PDFInteger(array[i]));
                }
            }
        }
        
        public override int Write(Obretec.PDFOneCreate.PdfWriter writer) {
            System.IO.BinaryWriter binaryWriter = writer.Writer;
            // Starts at 2 for the single bytes written before and after the items, and each item's
            // Write adds its own count. For items 5 and 12 the total is 2 + 2 + 3 = 7, since
            // PDFInteger writes " 5" and " 12".
            int written = 2;
            try {
                binaryWriter.Write(((byte)(91)));
                for (int i = 0; (i < this.Items.Count); i = (i + 1)) {
                    Obretec.PDFOneCreate.PDFObject o = ((Obretec.PDFOneCreate.PDFObject)(this.Items[i]));
                    written = (written + o.Write(writer));
                }
                binaryWriter.Write(((byte)(93)));
            }
            catch (System.IO.IOException ex) {
                // Only IOException is converted, keeping just its message, and other exception
                // types pass through unchanged.
                throw new Obretec.PDFOneCreate.PDFException(ex.Message);
            }
            return written;
        }
        
        /// <summary>
        /// Makes a deep copy: the new array gets a fresh list filled with each item's own Clone, so
        /// changing the copy's items leaves these untouched.
        /// </summary>
        public override Obretec.PDFOneCreate.PDFObject Clone() {
            System.Collections.ArrayList newObjects = new System.Collections.ArrayList();
            System.Collections.IEnumerator objectEnum = this.Items.GetEnumerator();
            while (objectEnum.MoveNext()) {
                newObjects.Add(((Obretec.PDFOneCreate.PDFObject)(objectEnum.Current)).Clone());
            }
            return new Obretec.PDFOneCreate.PDFArray(newObjects);
        }
    }
    
    internal class PDFInteger : Obretec.PDFOneCreate.PDFObject, Obretec.PDFOneCreate.IMeasurable {
        
        private int value;
        
        public PDFInteger(int intVal) {
            this.value = intVal;
        }
        
        public int GetInt() {
            return this.value;
        }
        
        public long GetLong() {
            return ((long)(this.value));
        }
        
        /// <summary>
        /// Converting to float is exact only up to 2^24 in magnitude, so larger values may round.
        /// </summary>
        public float GetFloat() {
            return ((float)(this.value));
        }
        
        /// <summary>
        /// Reports the same value as GetFloat, which is what IMeasurable callers receive.
        /// </summary>
        public float Measure() {
            return ((float)(this.value));
        }
        
        public override int Write(Obretec.PDFOneCreate.PdfWriter writer) {
            // The leading space keeps this number from running into the token written before it,
            // and the invariant culture fixes the digits and minus sign regardless of machine
            // settings, so -42 becomes " -42".
            string intVal = (' ' + this.value.ToString(System.Globalization.CultureInfo.InvariantCulture));
            try {
                writer.Writer.Write(Obretec.PDFOneCreate.PdfConverter.StringToBytes(intVal));
            }
            catch (System.IO.IOException ex) {
                throw new Obretec.PDFOneCreate.PDFException(ex.Message);
            }
            // Counts the string's characters, space included, so " -42" reports 4.
            return intVal.Length;
        }
        
        public override Obretec.PDFOneCreate.PDFObject Clone() {
            return new Obretec.PDFOneCreate.PDFInteger(this.value);
        }
    }
}
