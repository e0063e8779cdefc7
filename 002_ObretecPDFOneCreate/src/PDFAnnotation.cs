/*
 * Builds the annotation dictionary that a page writes for each mark placed on it. Callers fill the
 * fields directly or through a constructor, then call BuildAnnotation with the target page. It
 * converts Bounds to page coordinates, writes rectangle, colour, flags, text and border entries
 * into Properties, and then restores Bounds. A static Handlers table, keyed by names from Decode,
 * is shared by every instance. Subclasses override the empty virtual hooks and the Type property
 * to add their own entries.
 */
namespace Obretec.PDFOneCreate
{
    using System;
    using System.Collections;
    using System.Drawing;

    internal abstract class PDFAnnotation
    {
        internal ArrayList Elements;
        internal PDFMeasurementUnit MeasurementUnit;
        internal bool IsHidden;
        internal RectangleF Bounds;
        internal ViewLayout Border;
        internal float BorderWidth;
        internal int[] DashPattern;
        internal bool IsReadOnly;
        internal string Subject;
        internal string Contents;
        internal string IconName;
        internal string Title;
        internal ElementFlags Flags;
        internal Color Tint;
        /// <summary>
        /// Left, Bottom, Top and Right are written only by AdjustBoundsForRotation, and only for
        /// rotations of exactly 90, 180 or 270.
        /// </summary>
        internal double Left;
        internal double Bottom;
        internal double Top;
        internal double Right;
        internal bool IsPrintable;
        /// <summary>
        /// Backing store for Dict. BuildAnnotation writes entries straight into its hashtable, so
        /// keys from earlier builds stay in place and are overwritten only by the same key.
        /// </summary>
        internal PDFDictionary Properties;
        internal ContentFlags Kind;
        /// <summary>
        /// Shared by all instances. Each registered name maps to a NullObject, so the table works
        /// as a set of names.
        /// </summary>
        internal static Hashtable Handlers;
        internal Hashtable Attributes;
        internal ToggleState Context;

        #region CONSTRUCTORS

        /// <summary>
        /// Registers the first set of names once per process, before any instance or static member
        /// is used. A name that repeats overwrites its earlier entry.
        /// </summary>
        static PDFAnnotation()
        {
            if (Handlers == null)
            {
                Handlers = new Hashtable();
            }
            RegisterHandler(Decode("jofjlanjppdkbpkk", 1390253461));
            RegisterHandler(Decode("jlckinjkcmalbnhldnolhmfmjlmm", 402629222));
            RegisterHandler(Decode("afbhjhihfhphihgiggnimgejpgljlgck", 511668493));
            RegisterHandler(Decode("dohndponoofompmo", 898553745));
            RegisterHandler(Decode("lgimlhpmeignjhnn", 850774045));
            RegisterHandler(Decode("plji", 628197746));
            RegisterHandler(Decode("efpj", 389783310));
            RegisterHandler(Decode("kgjmihan", 1497090344));
            RegisterHandler(Decode("ajli", 1135774541));
            RegisterHandler(Decode("ehfh", 289830176));
            RegisterHandler(Decode("lbdgkdkgecbhjcih", 741171912));
            RegisterHandler(Decode("felfdfcgbgjgbfahhfhhkfoh", 1811634933));
        }

        /// <summary>
        /// Every other constructor chains here, so every instance starts with a default border, a
        /// black tint, an empty dictionary and printing on. Color.Black is not Color.Empty, so
        /// BuildAnnotation writes a colour entry unless the tint is later set to Color.Empty.
        /// </summary>
        internal PDFAnnotation()
        {
            Border = ViewLayout.Default;
            Tint = Color.Black;
            Properties = new PDFDictionary(new Hashtable());
            IsPrintable = true;
        }

        internal PDFAnnotation(RectangleF r) : this()
        {
            Bounds = r;
        }

        internal PDFAnnotation(RectangleF r, string subject, string contents, string title) : this()
        {
            Bounds = r;
            Subject = subject;
            Contents = contents;
            Title = title;
        }

        internal PDFAnnotation(RectangleF r, string subject, string contents, string title, Color c) : this()
        {
            Bounds = r;
            Subject = subject;
            Contents = contents;
            Title = title;
            Tint = c;
        }

        internal PDFAnnotation(RectangleF r, string subject, string contents, string title, ElementFlags flags) : this()
        {
            Bounds = r;
            Subject = subject;
            Contents = contents;
            Title = title;
            Flags = flags;
        }

        internal PDFAnnotation(RectangleF r, string subject, string contents, string title, ElementFlags flags, Color c) : this()
        {
            Bounds = r;
            Subject = subject;
            Contents = contents;
            Title = title;
            Flags = flags;
            Tint = c;
        }

        internal PDFAnnotation(RectangleF r, ElementFlags flags) : this()
        {
            Bounds = r;
            Flags = flags;
        }

        internal PDFAnnotation(RectangleF r, ElementFlags flags, Color c) : this()
        {
            Bounds = r;
            Flags = flags;
            Tint = c;
        }

        internal PDFAnnotation(RectangleF r, Color c) : this()
        {
            Bounds = r;
            Tint = c;
        }

        #endregion

        #region PROPERTIES

        public virtual ContentFlags Type
        {
            get { return Kind; }
        }

        internal PDFDictionary Dict
        {
            get { return Properties; }
            set { Properties = value; }
        }

        #endregion

        #region METHODS

        /// <summary>
        /// Makes a shallow copy through MemberwiseClone, then gives the copy its own Properties
        /// dictionary, so editing the clone's entries leaves the original unchanged. Reference
        /// fields such as Elements, DashPattern and Attributes still point at the same objects in
        /// both. Any exception during copying makes the method return null, so callers must check
        /// for it.
        /// </summary>
        public virtual PDFAnnotation Clone()
        {
            try
            {
                PDFAnnotation copy = (PDFAnnotation)MemberwiseClone();
                copy.Bounds = new RectangleF(Bounds.X, Bounds.Y, Bounds.Width, Bounds.Height);
                copy.Tint = Tint;
                copy.Properties = (PDFDictionary)Properties.Clone();
                return copy;
            }
            catch
            {
                return null;
            }
        }

        /// <summary>
        /// string.Intern makes every call that decodes the same text return one shared string
        /// instance.
        /// </summary>
        private static string Decode(string data, int key)
        {
            return string.Intern(StringDecoder.StringDecryptor.Decrypt(data, key));
        }

        /// <summary>
        /// Indexer assignment, unlike Hashtable.Add, does not throw on a duplicate name. A repeated
        /// registration just replaces the entry.
        /// </summary>
        private static void RegisterHandler(string name)
        {
            Handlers[name] = new NullObject();
        }

        /// <summary>
        /// Sets ElementFlags.OptionSixteen before branching, so the flag is set for any rotation
        /// passed in. The page size is converted from MeasurementUnit to points, while Bounds is
        /// used as it already is. Example: at 90 degrees, with Bounds (10, 20, 30, 40) and a page
        /// height of 792, the result is Left 10, Top 60, Bottom 752 and Right 20.
        /// </summary>
        internal void AdjustBoundsForRotation(PDFPage page)
        {
            Flags |= ElementFlags.OptionSixteen;
            double pageHeight = PdfConverter.ConvertToPoints(MeasurementUnit, page.PageHeight);
            double pageWidth = PdfConverter.ConvertToPoints(MeasurementUnit, page.PageWidth);
            int rotation = page.Rotation;

            if (rotation == 90)
            {
                Left = Bounds.X;
                Top = Bounds.Y + Bounds.Height;
                Bottom = pageHeight - Bounds.X - Bounds.Width;
                Right = Bounds.Y;
            }
            else if (rotation == 180)
            {
                Left = pageWidth - Bounds.X - Bounds.Width;
                Top = pageWidth - Bounds.X;
                Bottom = pageHeight - Bounds.Y - Bounds.Height;
                Right = pageHeight - Bounds.Y;
            }
            else if (rotation == 270)
            {
                Left = pageWidth - Bounds.Y - Bounds.Width;
                Top = pageWidth - Bounds.Y;
                Bottom = Bounds.X;
                Right = Bounds.X + Bounds.Width;
            }
        }

        internal ArrayList GetAppearanceList(PDFPage page)
        {
            if (page != null)
            {
                return new ArrayList();
            }
            return null;
        }

        /// <summary>
        /// Called with a non-null page; page is dereferenced at once. Returns this with Properties
        /// filled, so the caller reads the result through Dict.
        /// </summary>
        internal virtual PDFAnnotation BuildAnnotation(PDFPage page)
        {
            RectangleF savedBounds = Bounds;

            // ToPageRectangle reads the page's own unit. The page is switched to the annotation's
            // unit for that one call and then switched back, so Bounds is read in the annotation's
            // unit and the page's setting does not change.
            PDFMeasurementUnit pageUnit = page.MeasurementUnit;
            page.MeasurementUnit = MeasurementUnit;
            RectangleF pageBounds = page.ToPageRectangle(Bounds);
            page.MeasurementUnit = pageUnit;
            Bounds = pageBounds;

            // Only a rotation that is not a multiple of 360 reaches AdjustBoundsForRotation.
            // Rotations of 0 and 360 leave the flag and the edge fields untouched.
            if (page.Rotation % 360 != 0)
            {
                AdjustBoundsForRotation(page);
            }

            Hashtable dict = Dict.dict;
            dict[new PDFName(Decode("kcmhmediaekicdbj", 935492566))] = new PDFName(Decode("nioihlfjelmjcldkelkk", 207392332));

            // Y grows downward in Bounds and upward on the page, so both Y edges are subtracted
            // from the page height. Example in points: height 792, Y 100 and Height 50 give top
            // 692 and bottom 642.
            float pageHeight = page.PageHeight;
            float left = PdfConverter.ConvertToPoints(MeasurementUnit, Bounds.X);
            float top = pageHeight - PdfConverter.ConvertToPoints(MeasurementUnit, Bounds.Y);
            float right = PdfConverter.ConvertToPoints(MeasurementUnit, Bounds.X + Bounds.Width);
            float bottom = pageHeight - PdfConverter.ConvertToPoints(MeasurementUnit, Bounds.Y + Bounds.Height);

            // The array order is left, bottom, right, top, which matches the lower-left and
            // upper-right corner layout of a PDF rectangle.
            ArrayList rect = new ArrayList();
            rect.Add(new PDFReal(left));
            rect.Add(new PDFReal(bottom));
            rect.Add(new PDFReal(right));
            rect.Add(new PDFReal(top));
            dict[new PDFName(Decode("lglplhcaghjaeiab", 821754649))] = new PDFArray(rect);

            // Each channel is scaled from 0–255 to 0–1. Example: R 255 becomes 1.0 and R 128
            // becomes about 0.502. Alpha is not written.
            if (!Tint.IsEmpty)
            {
                ArrayList color = new ArrayList();
                color.Add(new PDFReal(Tint.R / 255f));
                color.Add(new PDFReal(Tint.G / 255f));
                color.Add(new PDFReal(Tint.B / 255f));
                dict[new PDFName(Decode("fgoe", 1785810466))] = new PDFArray(color);
            }

            // Stamps the current time as a date string, so each build refreshes it.
            dict[new PDFName(Decode("dfif", 1482708998))] = new PdfString2(PdfConverter.CurrentPdfDate(), true);
            dict[new PDFName(Decode("bojp", 1052768667))] = new PDFInteger((int)Flags);

            // Null and empty strings are treated the same here: no entry is written for either.
            if (Contents != null && Contents.Length != 0)
            {
                dict[new PDFName(Decode("ehbinjiijjpimjgjkinjajekdjlkpicl", 2009694513))] = new PdfString(Contents);
            }

            if (IconName != null && IconName.Length != 0)
            {
                dict[new PDFName(Decode("ifdkigkkbhblggil", 236299018))] = new PdfString(IconName);
            }

            if (Title != null && Title.Length != 0)
            {
                dict[new PDFName(Decode("lpmn", 163503271))] = new PdfString(Title);
            }

            if (Subject != null && Subject.Length != 0)
            {
                dict[new PDFName(Decode("coafbaifloofapfg", 270553231))] = new PdfString(Subject);
            }

            Hashtable border = new Hashtable();
            ArrayList dashes = new ArrayList();
            // Fills dashes as a side effect. A fresh list is created just before, so no earlier
            // pattern leaks in.
            string style = GetBorderStyleName(dashes, Border);
            border[new PDFName(Decode("jopdlaheppnebpef", 1950105493))] = new PDFName(Decode("klljeockeojkdnalbnhllnol", 279812984));
            // A negative width leaves the width entry out. Zero is written, and so is NaN, because
            // NaN < 0 is false.
            if (!(BorderWidth < 0f))
            {
                border[new PDFName(Decode("fhjn", 463722782))] = new PDFReal(BorderWidth);
            }
            border[new PDFName(Decode("gpkh", 68254371))] = new PDFName(style);
            if (dashes != null && dashes.Count > 0)
            {
                border[new PDFName(Decode("mjmd", 726940760))] = new PDFArray(dashes);
            }
            dict[new PDFName(Decode("aajnoaao", 1826281662))] = new PDFDictionary(border);

            // Restores the caller's Bounds, so repeated builds do not convert coordinates that
            // were already converted.
            Bounds = savedBounds;
            return this;
        }

        internal virtual int CountObjects(PDFDocument document, PDFPage page)
        {
            return 0;
        }

        internal virtual void CopyFrom(PDFDocument source, PDFDocument target)
        {
        }

        internal virtual void AddToDocument(PDFDocument document)
        {
        }

        /// <summary>
        /// Registers the second set of names only when Handlers is null. It then resets the unit to
        /// points and the tint to Color.Empty, which stops BuildAnnotation from writing a colour
        /// entry.
        /// </summary>
        internal virtual void InitializeDefaults(PDFDictionary dictionary, PDFPage page)
        {
            if (Handlers == null)
            {
                Handlers = new Hashtable();
                RegisterHandler(Decode("pienlklnjkcolkjodkap", 1749275711));
                RegisterHandler(Decode("aeppmega", 880017151));
                RegisterHandler(Decode("makmocbnccinebpn", 1419299256));
                RegisterHandler(Decode("fokkeaclooilnpplppgmdpnmfoen", 476228242));
                RegisterHandler(Decode("afaojhhofhooihfpggmpmgdapgkalgbb", 678879245));
                RegisterHandler(Decode("flhhfmohamfiommi", 2116384611));
                RegisterHandler(Decode("ggcjghjjphakehhk", 1110938136));
                RegisterHandler(Decode("dedc", 441066230));
                RegisterHandler(Decode("jbeb", 1875973075));
                RegisterHandler(Decode("bhpjphgk", 1999544111));
                RegisterHandler(Decode("dmio", 895871104));
                RegisterHandler(Decode("cekc", 1751853550));
                RegisterHandler(Decode("fbldedceobjedcaf", 1086864066));
                RegisterHandler(Decode("libgjjighkpghjghnjnhakei", 337469755));
            }
            MeasurementUnit = PDFMeasurementUnit.Points;
            Tint = Color.Empty;
        }

        internal virtual void PrepareDocument(PDFDocument document)
        {
        }

        internal virtual bool NeedsRotation(PDFPage page)
        {
            return false;
        }

        /// <summary>
        /// Casts by numeric value, so each ViewMode maps to the ViewLayout member with the same
        /// number.
        /// </summary>
        internal string GetBorderStyleName(ArrayList dashes, ViewMode mode)
        {
            ViewLayout layout = (ViewLayout)mode;
            return GetBorderStyleName(dashes, layout);
        }

        /// <summary>
        /// Appends to the caller's list, so pass an empty one or the patterns will pile up. Values
        /// that match no case keep the starting name and add no dashes. Each pattern lists dash and
        /// gap lengths in turn: Fifth gives dash 4, gap 4, dash 10, gap 4.
        /// </summary>
        internal static string GetBorderStyleName(ArrayList dashes, ViewLayout border)
        {
            string name = Decode("kiap", 794292279);
            switch (border)
            {
                case ViewLayout.Fifth:
                    name = Decode("pdon", 902880763);
                    dashes.Add(new PDFInteger(4));
                    dashes.Add(new PDFInteger(4));
                    dashes.Add(new PDFInteger(10));
                    dashes.Add(new PDFInteger(4));
                    break;
                case ViewLayout.Fourth:
                    name = Decode("eoim", 1805240480);
                    dashes.Add(new PDFInteger(4));
                    dashes.Add(new PDFInteger(4));
                    dashes.Add(new PDFInteger(15));
                    dashes.Add(new PDFInteger(4));
                    break;
                case ViewLayout.Third:
                    name = Decode("fnli", 775064465);
                    dashes.Add(new PDFInteger(4));
                    dashes.Add(new PDFInteger(4));
                    dashes.Add(new PDFInteger(2));
                    dashes.Add(new PDFInteger(4));
                    break;
                // Two-entry patterns repeat one dash length and one gap length. Second uses 6 and
                // 6, and First uses 2 and 2.
                case ViewLayout.Second:
                    name = Decode("flbp", 1753084273);
                    dashes.Add(new PDFInteger(6));
                    dashes.Add(new PDFInteger(6));
                    break;
                case ViewLayout.First:
                    name = Decode("kmle", 1335708550);
                    dashes.Add(new PDFInteger(2));
                    dashes.Add(new PDFInteger(2));
                    break;
                case ViewLayout.Default:
                    name = Decode("ocin", 1730009051);
                    break;
            }
            return name;
        }

        /// <summary>
        /// Maps only two names, and maps them back to Default or First. A null or unknown name
        /// gives Default.
        /// </summary>
        internal static ViewLayout ParseBorderStyle(string name)
        {
            ViewLayout style = ViewLayout.Default;
            if (name != null)
            {
                if (name == Decode("eaih", 981301169))
                {
                    style = ViewLayout.Default;
                }
                else if (name == Decode("odoo", 1943203322))
                {
                    style = ViewLayout.First;
                }
            }
            return style;
        }

        internal virtual void AddToPage(PDFPage page, PDFDocument document)
        {
        }

        #endregion
    }
}
