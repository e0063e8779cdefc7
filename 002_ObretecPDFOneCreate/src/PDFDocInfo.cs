using System;
using System.Text;

namespace Obretec.PDFOneCreate
{
    /// <summary>
    ///	This class holds the document information dictionary entries and their values.
	///	Document informationh dictionary entries include Title,Author,Subject,Keywords and Creator. 
    /// </summary>
    [Serializable]
	public class PDFDocInfo
	{
        private string title;

        /// <summary>
        /// Gets or sets the value to the Title entry of document information dictionary.
        /// </summary>
		public string Title
		{
            get { return title; }
            set { title = value; }
		}

        private string author;

        /// <summary>
        /// Gets or sets the value to the Author entry of document information dictionary. 		
        /// </summary>
		public string Author
		{
            get { return author; }
            set { author = value; }
		}

        private string subject;

        /// <summary>
        ///	Gets or sets the value to the Subject entry of document information dictionary.
        /// </summary>
		public string Subject
		{
            get { return subject; }
            set { subject = value; }
		}

        private string keywords;

        /// <summary>
        /// Gets or sets the value to the Keywords entry of document information dictionary.
        /// </summary>
		public string Keywords
		{
            get { return keywords; }
            set { keywords = value; }
		}

        private string creator;

        /// <summary>
        /// Gets or sets the value to the Creator entry of document information dictionary.
        /// </summary>
		public string Creator
		{
            get { return creator; }
            set { creator = value; }
		}

        private string producer;

        /// <summary>
        /// Gets the value to the Producer entry of document information dictionary.
        /// </summary>
        public string Producer
        {
            get { return producer; }
        }

        internal PDFDictionary dict;

        internal PDFDocInfo()
        {
            Title = Author = Subject = Keywords = Creator = ""; 
            producer = "Obretec PDF One Create - v1.0.1.0";
        }

        internal void SetProducer(string str)
        {
            producer = str;
        }

        internal void Encode()
        {
            dict = new PDFDictionary(new System.Collections.Hashtable());
            dict.dict[new PDFName("Author")] = new PdfString(Author, true);
            dict.dict[new PDFName("CreationDate")] = new PdfString(PdfConverter.CurrentPdfDate(), true);
            dict.dict[new PDFName("Creator")] = new PdfString(Creator, false);
            dict.dict[new PDFName("Keywords")] = new PdfString(Keywords, true);
            dict.dict[new PDFName("ModDate")] = new PdfString(PdfConverter.CurrentPdfDate(), true);
            dict.dict[new PDFName("Producer")] = new PdfString("Obretec PDF One Create - v1.0.1.0", true);
            dict.dict[new PDFName("Subject")] = new PdfString(Subject, false);
            dict.dict[new PDFName("Title")] = new PdfString(title, true);
        }
    }

    [Serializable]
    internal class PDFName : PDFObject
    {
        internal string name;

        public PDFName(string name)
        {
            this.name = name;
        }

        public static string Parse(string name)
        {
            return name;
        }

        public string GetString()
        {
            return name;
        }

        public string GetName()
        {
            return "/" + name;
        }

        public override int Write(PdfWriter writer)
        {
            string hex;
            bool regular;
            int i;
            char c;
            int v;
            StringBuilder buf = new StringBuilder("/");
            for (i = 0; i < name.Length; i++)
            {
                c = name[i];
                v = c;
                if (c >= '!' && c <= '~' && c != '%' && c != '/' && c != '#' &&
                     c != '(' && c != ')' && c != '<' && c != '>' && c != '[' &&
                     c != ']' && c != '{' && c != '}')
                {
                    regular = true;
                }
                else
                {
                    regular = false;
                }
                if (regular)
                {
                    buf.Append(c);
                    continue;
                }
                buf.Append('#');
                hex = v.ToString("X", System.Globalization.CultureInfo.InvariantCulture);
                while (hex.Length < 2)
                    hex = "0" + hex;
                buf.Append(hex);
            }
            try
            {
                writer.Writer.Write(PdfConverter.StringToBytes(buf.ToString()));
            }
            catch (System.IO.IOException e)
            {
                throw new PDFException(e.Message);
            }

            return buf.Length;
        }

        public override int GetHashCode()
        {
            int hash = 0;
            for (int i = 0; i < name.Length; ++i)
            {
                hash = 31 * hash + name[i];
            }
            return hash;
        }

        public override bool Equals(object obj)
        {
            PDFName n = obj as PDFName;

            if (n == null)
                return false;
            return n.name == name;
        }

        public override PDFObject Clone()
        {
            return new PDFName(name);
        }

    }
}
