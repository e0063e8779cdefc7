namespace Obretec.PDFOneCreate
{
    internal abstract class DocumentNodeBase
    {
        // the observers data

        PDFDocument document; // reference to the base doc
        protected PDFNode node; // reference to the associated node

        public PDFNode Node
        {
            get
            {
                return node;
            }
            set
            {
                node = value;
            }
        }

        public PDFDocument Document
        {
            get
            {
                return document;
            }
            set
            {
                document = value;
            }
        }

        // the constructors

        protected DocumentNodeBase()
        {
            node = null;
        }							// default

        protected DocumentNodeBase(PDFDocument d)
        {
            document = d;
            node = null;
        }

        protected virtual void Insert(PDFNode n)
        {
        }

        protected virtual void Insert(
            int index, 
            PDFNode n)
        {
        }

        internal virtual void AttachChild(
            DocumentNodeBase child)
        {
        }

        /// <summary>
        /// Appends a <see cref="PDFNode"/> to the members of the calling 
        /// <see cref="PDFNode"/>.
        /// </summary>
        /// <param name="node">The <see cref="PDFNode"/> to append to the collection.</param>
        public virtual void AddNode(
            PDFNode node)
        {
        }

        /// <summary>
        /// Inserts PDF nodes into the collection
        /// </summary>
        /// <param name="node">The <see cref="PDFNode"/> to insert into the collection.</param>
        /// <param name="index">Index at which the new node is to be inserted.</param>
        public virtual void AddNode(
            PDFNode node, int index)
        {
        }

        ///<summary>
        ///Removes the <see cref="PDFNode"/> at the specified 
        ///<paramref name="index"/> value.
        ///</summary>
        public virtual void Delete(
            int index)
        {
        }
    }
}
