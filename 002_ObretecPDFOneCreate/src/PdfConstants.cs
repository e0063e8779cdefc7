/*
 * Collects the fixed text, characters and numbers that the PDF writing and parsing code shares.
 * These include PDF keywords, dictionary key names, content-stream operators, trial and licence
 * settings, a resource lookup, and four tables of strings built at type load. Nearly every member
 * is a compile-time const, which is copied into each caller when that caller is compiled, so a
 * changed value only takes effect in code rebuilt afterwards. The static fields run their
 * initializers once, in the order written, no later than the first read of one of them.
 * ResourceStore depends on ResourceBaseName already being set at that point.
 */
using System.Globalization;
namespace Obretec.PDFOneCreate
{
    using System;
    using System.Resources;
    using System.Reflection;
    
    
    # region Static lookup fields
    
    /// <summary>
    /// Holds only static members and constants, so all use goes through the type name. Being
    /// internal, it is visible only inside this assembly.
    /// </summary>
    internal class PdfConstants {
        
        /// <summary>
        /// Private and empty, so no code outside the class can create an instance; there is no
        /// per-instance state to set up.
        /// </summary>
        private PdfConstants() {
        }

        /// <summary>
        /// Built once during type initialization from a culture name that StringDecoder produces at
        /// run time. Passing false for useUserOverride makes formats come from the culture's stored
        /// data rather than from settings the current Windows user has changed, so a value formats
        /// the same way on every machine. If this constructor throws, the exception surfaces as a
        /// TypeInitializationException on first use of any static field of this class.
        /// </summary>
        public static System.Globalization.CultureInfo InvariantCulture = new System.Globalization.CultureInfo(string.Intern(StringDecoder.StringDecryptor.Decrypt("", 429053586)), false);
        
        /// <summary>
        /// Sixty-four entries, valid indexes 0 to 63, each produced by
        /// StringDecoder.StringDecryptor.Decrypt from an integer argument and passed through
        /// string.Intern. Intern returns the pooled instance for that text, so equal strings in any
        /// of the four tables share one object. Being an array, an entry is reached by its
        /// position, so inserting or removing one shifts every later entry.
        /// </summary>
        public static string[] PrimaryTokenTable = new string[] {
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 232648174)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 916387431)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 23008483)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 670589052)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 351851193)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2073462195)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 881888889)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 891398603)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1710034182)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1858623461)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1547280298)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 530187162)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 523010578)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1051776949)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 922580219)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 522538878)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1134267353)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1197048054)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1534150249)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1524570327)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1643020688)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1204142664)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 329564723)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1875035788)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 947117777)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1124511964)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1326190928)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 509819501)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1891135797)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1953416758)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1113213709)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1237344531)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 474219247)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1752095268)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1569412948)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 547849057)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1419988605)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1839994880)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 500463068)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 15231429)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1593560361)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2071077476)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1840041277)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 695489876)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1066758966)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 405815784)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1290323778)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 174879389)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2076871722)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1365961014)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 430610240)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1357623953)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1229270762)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 964451924)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1259909249)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1652636779)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 338316732)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 570857540)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 852314261)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 685820481)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1766019825)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 327965603)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 583909836)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1782217290))};
        /// <summary>
        /// Built the same way as PrimaryTokenTable and also sixty-four entries, indexes 0 to 63.
        /// Static field initializers run in declaration order, so this table is filled after
        /// PrimaryTokenTable. A failure inside Decrypt here stops type initialization, and the
        /// runtime does not retry it, so the class stays unusable for the rest of the process.
        /// </summary>
        public static string[] SecondaryTokenTable = new string[] {
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1225677038)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 629309501)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1953096082)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1813334356)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 851968294)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1226656338)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 407188360)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1888499892)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1564877593)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 646575851)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 709295796)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 724807803)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 341538604)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 298409681)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2012011409)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 667881455)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1531027613)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1976826225)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 837785104)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 747947352)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1509671975)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1699896285)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 435242612)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1417945977)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1042956966)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 986806894)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1774505395)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 124473252)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1903731321)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 339087084)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 907651428)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 417365433)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1935098965)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 632889625)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1365168647)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1363371331)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1460415688)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1119666356)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 270343546)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1940282215)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1012664493)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1792866565)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2113908366)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2007408890)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 812321887)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 499733092)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 197879288)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1777110031)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1325123626)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 442068155)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1759965689)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 922996920)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 115580921)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 267623268)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 35901611)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1994478148)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 441564722)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 785517065)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 75955981)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 91837184)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 164900335)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1357676161)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 52571278)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1854924611))};
        /// <summary>
        /// Forty entries, indexes 0 to 39, built like the two larger tables. The array object is
        /// shared by every caller, so a write to one of its elements is seen by every later reader.
        /// </summary>
        public static string[] TertiaryTokenTable = new string[] {
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1458897738)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1224540895)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 201463847)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 338922180)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1993005081)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 496288969)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 306595917)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1589308267)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 306540886)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1545573586)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 953366025)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 282237113)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1015570620)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2141461007)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 55979395)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1118912947)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 289373587)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 196999408)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1866342579)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1611172285)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1797984822)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 960222706)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 971811805)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1641906328)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2136562812)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1208892765)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1861457616)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 561490976)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 576939463)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1966030518)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1766956574)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 981995339)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1338372154)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 806299247)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2075103678)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 555712487)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 978838190)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2064221867)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2066483618)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1522123034))};
        /// <summary>
        /// Also forty entries, indexes 0 to 39, and the last of the four tables to be built. Its
        /// length differs from the first two tables, so one index used across all four tables has
        /// to stay below 40.
        /// </summary>
        public static string[] QuaternaryTokenTable = new string[] {
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2053240440)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 572704748)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 573498095)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 104660086)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1239435073)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1677807939)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1708452117)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 652895444)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1650457487)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1347008041)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1931856909)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 548564668)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2057867702)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 689436303)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 117713338)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2127674956)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1180302037)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 257922151)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1780253382)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 413027189)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1367644468)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 212352710)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 880038981)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 14529368)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1075897878)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1058026111)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 107522046)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1990689230)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1402987436)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1771808391)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1644434847)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 745564076)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1776726634)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 73746849)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 940414015)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 153124941)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1915698160)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1169381202)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1274676063)),
                string.Intern(StringDecoder.StringDecryptor.Decrypt("", 127001158))};
        /// <summary>
        /// Length of the evaluation period as a whole number of days, compiled into each caller as
        /// a plain int.
        /// </summary>
        internal const int TrialPeriodDays = 30;
        /// <summary>
        /// A LicenseParameters root element with three children. The first is an RSAKeyValue
        /// element laid out like the XML key format of the .NET RSA classes, with base64 Modulus
        /// and Exponent text; DesignSignature and RuntimeSignature sit beside it. Because
        /// RSAKeyValue is nested rather than being the root, a reader has to select that element
        /// before handing it to an RSA key loader.
        /// </summary>
        internal const string LicenseParametersXml = "<LicenseParameters><RSAKeyValue><Modulus>PLACEHOLDER_MODULUS</Modulus><Exponent>AQAB</Exponent></RSAKeyValue><DesignSignature>PLACEHOLDER_DESIGN_SIGNATURE</DesignSignature><RuntimeSignature>PLACEHOLDER_RUNTIME_SIGNATURE</RuntimeSignature></LicenseParameters>";
        
        /// <summary>
        /// Decoded and interned during type initialization. It must be assigned before
        /// ResourceStore's initializer runs, which the declaration order here ensures. Moving it
        /// below ResourceStore would pass null to the ResourceManager constructor, which throws
        /// ArgumentNullException.
        /// </summary>
        public static string ResourceBaseName = string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1229733956));
        
        /// <summary>
        /// Looks up resources embedded in the assembly that contains this class, under
        /// ResourceBaseName. The constructor opens nothing, so a wrong base name only shows up when
        /// a lookup such as GetString runs, as a MissingManifestResourceException.
        /// </summary>
        public static System.Resources.ResourceManager ResourceStore = new System.Resources.ResourceManager(ResourceBaseName, Assembly.GetExecutingAssembly());
        
        # endregion
        
        # region Constant declaration

        #region Locale and Product version
        /// <summary>
        /// The domain under the PDF creation may be attributted to
        /// </summary>
        public const string VendorWebsite = "www.vendor.example";
        
        /// <summary>
        /// The text displayed in the watermark while using the trial version
        /// </summary>
        public const string CreatedByTrialNotice = "This document was created using Obretec PDFOne Trial";
        
        /// <summary>
        /// The text displayed by Acrobat Reader while using the trial version
        /// </summary>
        public const string ApplicationTrialNotice = "This application is created using Obretec PDFOne Trial";
        
        /// <summary>
        /// The time bomb warning for trial version
        /// </summary>
        public const string TrialExpiredMessage = "Obretec PDFOne: Trial Version Evaluation Period Expired. Contact support@vendor.example for further extension of evaluation period.";
        
        #endregion
        #region Version file

        /// <summary>
        /// A .NET custom numeric format: at least one integer digit, at most four decimals, with
        /// trailing zeros dropped. For example 3 gives "3", 2.50 gives "2.5", 0.5 gives "0.5" and
        /// 1.23456 rounds to "1.2346". The decimal separator comes from the culture passed with the
        /// format, and PDF numbers need a period.
        /// </summary>
        public const string NumberFormatPattern = "0.####";
        #endregion
        
        #region Misc.
        
        public const string PlatformName = "Win";
        #endregion
        #region Conversion factor
        /// <summary>
        /// Point to inch: 1 point = 1/72 inch
        /// </summary>
        public const float PointsPerInch = 72;
        /// <summary>
        /// Points per millimetre: 1 millimetre = 72/25.4 points
        /// </summary>
        public const float PointsPerMillimetre  = 2.8346457F;
        /// <summary>
        /// Points per centimetre: 1 centimetre = 72/2.54 points
        /// </summary>
        public const float PointsPerCentimetre = 28.346457F;
        
        /// <summary>
        /// Pica to points: 1 pica  = 12 points
        /// </summary>
        public const float PointsPerPica = 12F;
        #endregion

		#region Common constants
        public const string ProductName = "Obretec PDFOneCreate";
        public const string ProductVersionName = "Obretec PDFOneCreate .NET V1.0.1";
        /// <summary>
        /// Carriage return then line feed, two characters. PDF accepts CR, LF or this pair as an
        /// end-of-line marker. Byte offsets recorded for a cross-reference table must count both
        /// characters: for example, "endobj" followed by this break advances the offset by 8.
        /// </summary>
        public const string LineBreak = "\r\n";
		#endregion
		#region PdfCore module
		#region PDF marker constants
		/// <summary>
		/// Incomplete on its own: a minor version digit must follow to form the header line, for
		/// example %PDF-1.5. The header belongs at the very start of the file, where readers look
		/// for it.
		/// </summary>
		public const string PdfHeaderPrefix = "%PDF-1.";
		/// <summary>
		/// In PDF a catalog Version entry overrides the header version when it names a later one,
		/// which lets an incremental update raise the version without rewriting the header.
		/// </summary>
		public const string VersionKey = "Version";
		#endregion

		#region System specific constants
        /// <summary>
        /// A bare file name with no directory or extension, so launching it relies on the system
        /// finding the program by that name.
        /// </summary>
        public const string AcrobatExecutableName = "acrord32"; 
		// "/p /h" Use in the running of adobe reader for printing.
        public const string AcrobatPrintArguments = "/p /h";
		// The default version of PDF if none is specified.
        public const PDFVersion DefaultPdfVersion = PDFVersion.V1_5;
		#endregion

		#region Name Constants
		/// <summary>
		/// Catalog keys written without the leading slash. In PDF syntax a name carries a slash
		/// before it, so PageLabelsKey appears in output as /PageLabels.
		/// </summary>
		public const string PageLabelsKey = "PageLabels";
        public const string ThreadsKey = "Threads";
        public const string StructTreeRootKey = "StructTreeRoot";
        public const string MetadataKey = "Metadata";
        public const string MarkInfoKey = "MarkInfo";
        public const string LanguageKey = "Lang";
        public const string SpiderInfoKey = "SpiderInfo";
        public const string OutputIntentsKey = "OutputIntents";
        public const string PieceInfoKey = "PieceInfo";
        public const string GroupKey = "Group";
        public const string OCPropertiesKey = "OCProperties";
        public const string PermsKey = "Perms";
        public const string LegalKey = "Legal";
        public const string TemplatesKey = "Templates";
        /// <summary>
        /// PDF names are case-sensitive, so the upper-case IDS and URLS are distinct from any
        /// mixed-case spelling.
        /// </summary>
        public const string IdsKey = "IDS";
        public const string UrlsKey = "URLS";
        public const string EmbeddedFilesKey = "EmbeddedFiles";
        public const string AlternatePresentationsKey = "AlternatePresentations";
        public const string RenditionsKey = "Renditions";
        
        /// <summary>
        /// Page entry that holds a transition dictionary; the keys below belong inside that
        /// dictionary, not in the page itself.
        /// </summary>
        public const string TransKey = "Trans";
        /// <summary>
        /// Short keys inside the transition dictionary. S picks the style, Dur gives the duration
        /// in seconds, and the others refine particular styles. The one-letter "S" also appears as
        /// ActionTypeKey and AnnotStyleKey; the dictionary it is written into decides its meaning.
        /// </summary>
        public const string TransitionBitmapKey = "B";
        public const string TransitionDurationKey = "Dur";
        public const string TransitionStyleKey = "S";
        public const string TransitionScaleKey = "SS";
        public const string TransitionDimensionKey = "Dm";
        public const string TransitionMotionKey = "M";
        public const string TransitionDirectionKey = "Di";
        /// <summary>
        /// Written as the name /None, which is distinct from NullLiteral, the keyword null.
        /// </summary>
        public const string NoneValue = "None";
        #endregion

		#region Constants to represent the special characters in pdf document.
		#region Object Constants
		/// <summary>
		/// A PDF comment line placed after the header. Each of its four characters has a code above
		/// 127, which marks the file as binary for tools that guess from the first bytes. The
		/// leading and trailing breaks keep it on its own line.
		/// </summary>
		public const string BinaryHeaderMarker = "\r\n%âãÏÓ\r\n";
		/// <summary>
		/// Brackets an indirect object together with EndObjectKeyword, written as object number,
		/// generation, obj, body, endobj; for example "12 0 obj &lt;&lt; &gt;&gt; endobj".
		/// </summary>
		public const string ObjectKeyword = "obj"; // keyword for object declaration.
		public const string EndObjectKeyword = "endobj"; // keyword for end of object definition.

		/// <summary>
		/// Two-character tokens. A single LessThanChar or GreaterThanChar instead opens and closes
		/// a hexadecimal string, so a scanner must check the next character before deciding which
		/// one it has.
		/// </summary>
		public const string DictionaryStartToken = "<<"; // For dictionaries.
		public const string DictionaryEndToken = ">>"; // For dictionaries.
		/// <summary>
		/// PDF keywords are case-sensitive, so True, FALSE or Null are not read as these literals.
		/// </summary>
		public const string TrueLiteral = "true"; 
		public const string FalseLiteral = "false";
		public const string NullLiteral = "null";

		// Markers for reading a PDF file in reverse order. 
		public const string XRefKeyword = "xref"; // marker for cross reference.
		/// <summary>
		/// The trailer dictionary follows this keyword and carries Size, Root, Info, ID, Encrypt
		/// and Prev entries.
		/// </summary>
		public const string TrailerKeyword = "trailer"; // trailer marker.
		/// <summary>
		/// Followed on the next line by the byte offset of the last cross-reference section and
		/// then by %%EOF, which is why a reader starts from the end of the file.
		/// </summary>
		public const string StartXRefKeyword = "startxref"; // startxref.
		/// <summary>
		/// One more than the highest object number, because entry 0 heads the free list: objects 1
		/// through 9 give Size 10.
		/// </summary>
		public const string SizeKey = "Size"; // The total count of references contained in the xref table.
		/// <summary>
		/// Holds an indirect reference to the catalog, for example /Root 1 0 R.
		/// </summary>
		public const string RootKey = "Root";  // Catalog entry.
		public const string PageModeKey = "PageMode"; // Page mode.
		public const string PageLayoutKey = "PageLayout"; // PageLayout.
		public const string ViewerPreferencesKey = "ViewerPreferences"; // file viewing preferences.
		public const string KidsKey = "Kids"; // Array of children pages.
		/// <summary>
		/// In a page-tree node this is the number of leaf pages below it, not the length of Kids: a
		/// node with two children holding 3 and 4 pages has Count 7.
		/// </summary>
		public const string CountKey = "Count"; // Kid count.
		/// <summary>
		/// Each box is an array of four numbers in default user space. When absent, CropBox
		/// defaults to MediaBox, and BleedBox, TrimBox and ArtBox default to CropBox.
		/// </summary>
		public const string MediaBoxKey = "MediaBox";
		/// <summary>
		/// Must be a multiple of 90 degrees, such as 0, 90, 180 or 270.
		/// </summary>
		public const string RotateKey = "Rotate";
		public const string TrimBoxKey = "TrimBox";
		public const string CropBoxKey = "CropBox";
		public const string BleedBoxKey = "BleedBox";
		public const string ArtBoxKey = "ArtBox";
		/// <summary>
		/// A page without its own Resources, MediaBox, CropBox or Rotate inherits them from the
		/// nearest ancestor found by following Parent.
		/// </summary>
		public const string ParentKey = "Parent";
		public const string ResourcesKey = "Resources";
		public const string ContentsKey = "Contents";
		public const string ProcSetKey = "ProcSet";
		public const string FontKey = "Font";
		public const string PdfName = "PDF";
		public const string TextProcSetName = "Text";
		public const string EndOfFileMarker = "%%EOF"; // End of file marker.
		/// <summary>
		/// After an incremental update this gives the byte offset of the previous cross-reference
		/// section; a reader follows the chain back until it reaches a trailer without Prev.
		/// </summary>
		public const string PrevKey = "Prev"; // Previous stream offset.
		public const string EncryptKey = "Encrypt"; // Use encryption.
		/// <summary>
		/// An array of two byte strings identifying the file.
		/// </summary>
		public const string IdKey = "ID";  // File identifier.
		public const string InfoKey = "Info";
		public const string ThumbKey = "Thumb";
		public const string ExtGStateKey = "ExtGState";
		public const string PatternKey = "Pattern";
		public const string ShadingKey = "Shading";
		public const string PropertiesKey = "Properties";
		/// <summary>
		/// Delimiter and white-space characters used when scanning tokens. The parser region
		/// declares the same characters again under Fdf-prefixed names; the two sets are separate
		/// constants that happen to hold equal values.
		/// </summary>
		public const char NameDelimiter = '/';
		public const char ArrayStartChar = '[';
		public const char ArrayEndChar = ']';
		public const char LineFeedChar = '\n';
		public const char CarriageReturnChar = '\r';
		public const char TabChar = '\t';
		public const char FormFeedChar = '\f';
		public const char SpaceChar = ' ';
		public const char OpenParenChar = '(';
		public const char CloseParenChar = ')';
		public const char LessThanChar = '<';
		public const char GreaterThanChar = '>';
		
		#endregion
		#endregion

		#region Catalog constants
		/// <summary>
		/// In most PDF dictionaries this key names the kind of object, for example /Type /Catalog
		/// or /Type /Page.
		/// </summary>
		public const string TypeKey = "Type"; // Type given by Catalog keyword.
		// Catalogue constants
		public const string CatalogValue = "Catalog";
		public const string OutlinesKey = "Outlines";
		public const string PagesKey = "Pages";
		#endregion

		#region Page constants
		// Page constants
		public const string PageValue = "Page";
		#endregion

        #region Stream constants
        /// <summary>
        /// Counts the bytes between the line break after the stream keyword and the one before
        /// endstream, after any Filter encoding: 100 bytes of Flate output give Length 100.
        /// </summary>
        public const string LengthKey = "Length";//Length.
		/// <summary>
		/// Must be followed by CRLF or by LF alone, never by CR alone, before the stream data
		/// begins.
		/// </summary>
		public const string StreamKeyword = "stream"; // The keyword to mark the start of stream.
		public const string EndStreamKeyword = "endstream"; // The keyword to mark the end of stream.
        #endregion
        #region Named Destination Constants

        public const string SubtypeKey = "Subtype"; // Base text type.
		public const string NameKey = "Name"; // object name.
		/// <summary>
		/// Catalog entry for the name dictionary, which holds name trees such as Dests, JavaScript
		/// and EmbeddedFiles.
		/// </summary>
		public const string NamesKey = "Names";
        #endregion

        #region Font constants
        // The below '_F' constants belong to a font dictionary.

        public const string BaseFontKey = "BaseFont"; // Basefont
        public const string EncodingKey = "Encoding"; // Encoding
        #endregion
        public const string Type1Value = "Type1";
		/// <summary>
		/// A single-byte encoding for the standard Type1 fonts; each character code maps to one
		/// glyph.
		/// </summary>
		public const string WinAnsiEncodingValue = "WinAnsiEncoding"; // Encoding

		#region Content constants.
		/// <summary>
		/// Content-stream operators are postfix, with operands first. For example "/F1 12 Tf", then
		/// "72 720 Td", then "(Hi) Tj", all between BT and ET.
		/// </summary>
		public const string BeginTextOperator = "BT";
		public const string EndTextOperator = "ET";
		public const string SetFontOperator = "Tf";
		public const string MoveTextOperator = "Td";
		public const string ShowTextOperator = "Tj";
		/// <summary>
		/// Same text as AnnotationColorKey; the two are separate constants.
		/// </summary>
		public const string ColorComponentKey = "C";
		public const string AnnotsKey = "Annots";
		/// <summary>
		/// Takes six numbers a b c d e f and multiplies them onto the current transformation
		/// matrix. For example "1 0 0 1 72 72 cm" moves the origin one inch right and one inch up,
		/// since 72 points make an inch.
		/// </summary>
		public const string ConcatMatrixOperator = "cm";
		public const string DoXObjectOperator = "Do";
		public const string SetGraphicsStateOperator = "gs";
		/// <summary>
		/// Replaces the text matrix outright, whereas Td offsets from the start of the current
		/// line.
		/// </summary>
		public const string SetTextMatrixOperator = "Tm"; 
		#endregion

		#region Infor constants
		public const string AuthorKey = "Author";
		public const string TitleKey = "Title";
		/// <summary>
		/// ModDate and CreationDate take PDF date strings of the form D:YYYYMMDDHHmmSS followed by
		/// an optional time-zone part.
		/// </summary>
		public const string ModDateKey = "ModDate";
		
		public const string SubjectKey = "Subject"; // Subject.
		public const string KeywordsKey = "Keywords";
		public const string CreatorKey = "Creator";
		public const string ProducerKey = "Producer";
		public const string CreationDateKey = "CreationDate";
		#endregion

		#region JavaScrpt constants
		public const string JavaScriptKey = "JavaScript"; // JavaScript.
		/// <summary>
		/// Key inside a JavaScript action that holds the script text or a stream containing it.
		/// </summary>
		public const string JavaScriptShortKey = "JS"; // javascript kid.
		/// <summary>
		/// Chains further actions after the current one, as a single action dictionary or an array
		/// of them.
		/// </summary>
		public const string NextKey = "Next"; // For linking the objects.
		public const string RubiconLabel = "Rubicon";
		/// <summary>
		/// Same text as BeginTextOperator and EndTextOperator, declared again under different
		/// names.
		/// </summary>
		public const string BeginTextMarker = "BT";
		public const string EndTextMarker = "ET";
		/// <summary>
		/// Takes three components from 0 to 1 and sets the nonstroking colour: "1 0 0 rg" is red.
		/// </summary>
		public const string SetFillColorRgbOperator = "rg"; 
		#endregion

		#region Filter constants

		/// <summary>
		/// May hold one name or an array of names. With an array, decoding applies the filters in
		/// the listed order, so the first one listed is undone first.
		/// </summary>
		public const string FilterKey = "Filter";
		public const string Ascii85DecodeFilter = "ASCII85Decode";
		public const string AsciiHexDecodeFilter = "ASCIIHexDecode";
		public const string RunLengthDecodeFilter = "RunLengthDecode";
		public const string LzwDecodeFilter = "LZWDecode";
		public const string FlateDecodeFilter = "FlateDecode";

		// Filter abbreviations
		public const string FlateDecodeShortName = "Fl";
		/// <summary>
		/// Abbreviated filter names that are valid only in inline images inside content streams; a
		/// stream object's Filter entry needs the full names above.
		/// </summary>
		public const string AsciiHexShortName = "AHx";
		public const string Ascii85ShortName = "A85";
		public const string RunLengthShortName = "RL";
		#endregion

		#region DecodeParams
		public const string CcittFaxDecodeFilter = "CCITTFaxDecode";
		public const string DecodeParmsKey = "DecodeParms";
		/// <summary>
		/// Inline-image abbreviation of DecodeParms. It has the same text as DisplayPositionKey.
		/// </summary>
		public const string DecodeParmsShortKey = "DP";
		/// <summary>
		/// A value of 1 means no prediction, 2 selects TIFF prediction, and 10 or more selects PNG
		/// prediction. Columns gives the samples per row for the predictor and defaults to 1.
		/// </summary>
		public const string PredictorKey = "Predictor";
		public const string ColumnsKey = "Columns";
		#endregion

		#region Subtype
		// Subtype values
		public const string XObjectKey = "XObject";
		public const string ImageValue = "Image";
		public const string WidthKey = "Width";

		public const string HeightKey = "Height";
		public const string BitsPerComponentKey = "BitsPerComponent";
		/// <summary>
		/// DeviceGray has one component, DeviceRGB three and DeviceCMYK four. An unfiltered 100 by
		/// 50 image in DeviceRGB at 8 BitsPerComponent therefore needs 100 × 50 × 3 = 15000 bytes.
		/// </summary>
		public const string ColorSpaceKey = "ColorSpace";
		public const string DeviceRgbValue = "DeviceRGB";
		public const string DeviceCmykValue = "DeviceCMYK";
		public const string DeviceGrayValue = "DeviceGray";
		/// <summary>
		/// Filter for JPEG-compressed image data.
		/// </summary>
		public const string DctDecodeFilter = "DCTDecode";
		/// <summary>
		/// A negative value selects pure two-dimensional coding, 0 one-dimensional coding, and a
		/// positive value mixed coding.
		/// </summary>
		public const string CcittKParameterKey = "K";
		/// <summary>
		/// Same text as ColumnsKey, declared again under another name.
		/// </summary>
		public const string DecodeColumnsKey = "Columns";
		public const string RowsKey = "Rows";
        #endregion

        #region Encryption constants
        /// <summary>
        /// Typed as Rotation rather than string, so callers receive Rotation.Degrees90.
        /// </summary>
        public const Obretec.PDFOneCreate.Rotation DefaultFontEncoding = Obretec.PDFOneCreate.Rotation.Degrees90;
		public const string StandardSecurityHandler = "Standard";
		/// <summary>
		/// Holds the value derived from the user password; OwnerKey "O" is the matching entry for
		/// the owner password.
		/// </summary>
		public const string UserPasswordKey = "U";
		#endregion
		#endregion
		#region ContentStream module
		#region Constants for Characters
		public const string SetWordSpacingOperator = "Tw";
		public const string SetLeadingOperator = "TL";
		/// <summary>
		/// Takes an integer mode from 0 to 7: 0 fills glyphs, 1 strokes them and 3 makes them
		/// invisible.
		/// </summary>
		public const string SetTextRenderingOperator = "Tr";
		#endregion
		#region Matrix Operator Constants
		/// <summary>
		/// "m" starts a subpath and "l" appends a straight segment; nothing is painted until an
		/// operator such as S strokes the path.
		/// </summary>
		public const string MoveToOperator = "m";
		public const string LineToOperator = "l";
		#endregion 
		#endregion
		#region ActionHandler module
		public const string ActionKey = "Action";
		public const string WordCountKey = "WC";
		public const string WordSpacingKey = "WS";
		public const string DefaultStyleKey = "DS";
		public const string WritingPositionKey = "WP";
		/// <summary>
		/// Same text as DecodeParmsShortKey; the meaning depends on the dictionary it is written
		/// into.
		/// </summary>
		public const string DisplayPositionKey = "DP";
		public const string ActionTypeKey = "S";
		
		public const string NamedActionValue = "Named";
		/// <summary>
		/// Same text as ActionsKey further down; both produce /AA.
		/// </summary>
		public const string AdditionalActionsKey = "AA";
		/// <summary>
		/// Catalog entry that may hold either a destination array or an action dictionary to run
		/// when the document opens.
		/// </summary>
		public const string OpenActionKey = "OpenAction";
		
		public const string LaunchActionValue = "Launch";
		public const string GoToActionValue = "GoTo";
		public const string UriActionValue = "URI";
		public const string JavaScriptActionValue = "JavaScript";
		public const string OwnerKey = "O";
		public const string AnnotationColorKey = "C";
		
		public const string ActionsKey = "AA";
		/// <summary>
		/// A remote go-to action names the other file under FileKey and its destination under
		/// DestKey. NewWindow, a boolean, chooses whether that file opens in a new window.
		/// </summary>
		public const string GoToRemoteActionValue = "GoToR";
		public const string NewWindowKey = "NewWindow";
		public const string NormalAppearanceKey = "N";
		/// <summary>
		/// Outline dictionaries link their first and last children through First and Last.
		/// </summary>
		public const string FirstKey = "First";
		public const string DestKey = "Dest";
		public const string FileKey = "F";
		public const string LastKey = "Last";
		
		// Destination Constant
		public const string ActionShortKey = "A";
		/// <summary>
		/// A destination array starts with a page reference followed by one of these names and its
		/// operands. For example [page /XYZ 0 792 0]: a zoom of 0 or null keeps the current zoom.
		/// Fit takes no operands, FitH takes one top coordinate and FitR takes four numbers.
		/// </summary>
		public const string XyzFitValue = "XYZ";
		public const string FitValue = "Fit";
		
		public const string FitHorizontalValue = "FitH";
		public const string FitVerticalValue = "FitV";
		public const string FitRectangleValue = "FitR";
		public const string FitBoundsValue = "FitB";
		public const string FitBoundsHorizontalValue = "FitBH";
		public const string FitBoundsVerticalValue = "FitBV";
		#endregion
		#region Annotation module
		#region Common Constants
		// Annotation Constants.
		public const string AnnotValue = "Annot";
		/// <summary>
		/// Annotation rectangle in default user space, given as four numbers.
		/// </summary>
		public const string RectKey = "Rect";
		public const string AnnotAuthorKey = "T";
		/// <summary>
		/// Modification date of an annotation. It has the same text as TransitionMotionKey.
		/// </summary>
		public const string AnnotModifiedKey = "M";
		public const string BorderStyleKey = "BS";
		/// <summary>
		/// Holds three numbers, horizontal radius, vertical radius and width, with an optional dash
		/// array; [0 0 0] draws no border.
		/// </summary>
		public const string BorderKey = "Border";
		public const string OpenFlagKey = "Open";
		public const string AnnotSubjectKey = "Subj";
		#endregion

		#region Link Constants
		public const string LinkValue = "Link";
		/// <summary>
		/// Same text as DestKey; changing one does not change the other.
		/// </summary>
		public const string DestinationKey = "Dest";
		public const string DestsKey = "Dests";
		#endregion

		#region Line Constants
		public const string LineValue = "Line";
		/// <summary>
		/// Four numbers giving the two endpoints x1 y1 x2 y2.
		/// </summary>
		public const string LineEndpointsKey = "L"; 
		#endregion

		#region Circle and Square constants
		public const string BorderWidthKey = "W";
		public const string AnnotStyleKey = "S";
		/// <summary>
		/// Dash array in a border style, for example [3 2] for 3 units drawn then 2 units skipped.
		/// </summary>
		public const string DashKey = "D";
		#endregion

		#region PolyLine constants
		// PolyLine constants.
		public const string LineEndingStylesKey = "LE";
		public const string AnnotNameKey = "NM";
		public const string InteriorColorKey = "IC";
		public const string BorderEffectKey = "BE";
		#endregion

		#region Text constants
		// Text constants.
		public const string TextAnnotValue = "Text";
		/// <summary>
		/// Leader-line length and extension for a line annotation.
		/// </summary>
		public const string LeaderLineLengthKey = "LL";
		public const string LeaderLineExtensionKey = "LLE";
		#endregion

		#region Square and Circle Constants
		public const string SquareValue = "Square";
		public const string CircleValue = "Circle";
		#endregion

		#region QuadPoints
		/// <summary>
		/// Eight numbers per quadrilateral, so 16 numbers describe two areas.
		/// </summary>
		public const string QuadPointsKey = "QuadPoints";
		#endregion

		#region Polygon Constants
		public const string PolygonValue = "Polygon";
		/// <summary>
		/// A flat list x1 y1 x2 y2 and so on; a Polygon closes back to its first vertex while a
		/// PolyLine does not.
		/// </summary>
		public const string VerticesKey = "Vertices";
		#endregion

		#region Polyline
		public const string PolyLineValue = "PolyLine";
		#endregion

		#region Ink Constants
		public const string InkValue = "Ink";
		/// <summary>
		/// An array of arrays, one per stroke, each a flat list of x y pairs.
		/// </summary>
		public const string InkListKey = "InkList";
		#endregion

		#region Caret Constants
		public const string CaretValue = "Caret";
		#endregion
		#region Caret Constants
		public const string SymbolKey = "Sy";
		/// <summary>
		/// Four margins between Rect and the drawn shape of the annotation.
		/// </summary>
		public const string RectDifferencesKey = "RD";
		public const string RichContentsKey = "RC";
		#endregion
		#region Free Text Annotation Constants
		/// <summary>
		/// Default appearance string such as "/Helv 12 Tf 0 g", giving font, size and colour for
		/// generated text.
		/// </summary>
		public const string DefaultAppearanceKey = "DA";
		#endregion
		#region Free Text Annotation Constants
		public const string FreeTextValue = "FreeText";
		/// <summary>
		/// Text alignment: 0 left, 1 centred, 2 right.
		/// </summary>
		public const string JustificationKey = "Q";
		/// <summary>
		/// Lower-case q saves the graphics state in a content stream, whereas the upper-case
		/// JustificationKey "Q" is a dictionary key; the two differ only by case.
		/// </summary>
		public const string SaveGraphicsStateOperator = "q";
		/// <summary>
		/// Callout line of four or six numbers, giving two or three points.
		/// </summary>
		public const string CalloutLineKey = "CL";
		public const string IntentKey = "IT";
		/// <summary>
		/// Same text as DefaultStyleKey.
		/// </summary>
		public const string FreeTextDefaultStyleKey = "DS";
		public const string RichTextValueKey = "RV";
		#endregion
		#region File Attachment Constants
		public const string FileAttachmentValue = "FileAttachment";
		public const string FileSpecificationKey = "FS";
		public const string FilespecValue = "Filespec";
		public const string EmbeddedFileValue = "EmbeddedFile";
		/// <summary>
		/// Maps file names to embedded file streams inside a Filespec dictionary.
		/// </summary>
		public const string EmbeddedFileKey = "EF";
		#endregion
		#region FreeTextTypeWriter Constants
		public const string FreeTextTypeWriterValue = "FreeTextTypeWriter";
		#endregion
		#region Stamp Constants
		public const string StampValue = "Stamp";
		#endregion
		#region Watermark Constants
		public const string WatermarkValue = "Watermark";
		#endregion
		#region FixedPrint Constants
		public const string FixedPrintKey = "FixedPrint";
		#endregion
		#region Appearance Constants
		// Appearance constants.
		public const string BoundingBoxKey = "BBox";
		/// <summary>
		/// Form XObjects need a BBox that bounds their content in form space.
		/// </summary>
		public const string FormValue = "Form";
		#endregion
		#region Border constants
		/// <summary>
		/// Highlight mode for links and widgets, written as one of the names N, I, O or P.
		/// </summary>
		public const string HighlightModeKey = "H";
		public const string PageReferenceKey = "P";
		public const string BorderColorKey = "BC";
		public const string BackgroundColorKey = "BG";
		public const string AppearanceCharacteristicsKey = "MK";
		public const string ButtonBorderKey = "B";
		
		/// <summary>
		/// Names which appearance in the N dictionary under AP is shown. Off is the usual unchecked
		/// state name, and the checked state, such as YesValue, is whatever other name that
		/// dictionary uses.
		/// </summary>
		public const string AppearanceStateKey = "AS";
		public const string OffValue = "Off";
		public const string AppearanceKey = "AP";
		public const string PopupValue = "Popup";
		#endregion
		#endregion
		#region Form module
		#region Constants for form field type
		public const string FieldTypeKey = "FT";
		/// <summary>
		/// Button fields cover push buttons, check boxes and radio buttons, which are told apart by
		/// bits in FieldFlagsKey.
		/// </summary>
		public const string ButtonFieldValue = "Btn";
		#endregion
		#region Constants for MISC. form stuff
		public const string FieldsKey = "Fields";
		/// <summary>
		/// When true, viewers rebuild field appearances rather than relying on the stored
		/// appearance streams.
		/// </summary>
		public const string NeedAppearancesKey = "NeedAppearances";
		public const string XfaKey = "XFA"; // XFA hybrid form.
		public const string XfaDatasetsValue = "datasets";
		public const string XfaTemplateValue = "template";
		public const string SignatureFieldValue = "Sig"; // Signature
		public const string AcroFormKey = "AcroForm"; // Interactive stuff
		/// <summary>
		/// Bit flags counted from 1: bit 1 ReadOnly is value 1, bit 2 Required is 2 and bit 3
		/// NoExport is 4.
		/// </summary>
		public const string FieldFlagsKey = "Ff";
		public const string YesValue = "Yes";
		public const string FieldValueKey = "V";
		public const string CaptionKey = "CA";
		/// <summary>
		/// Lower-case "ca" and the upper-case CaptionKey "CA" are different names, because PDF
		/// names are case-sensitive.
		/// </summary>
		public const string NonStrokeOpacityKey = "ca";
		public const string AlternateCaptionKey = "AC";
		public const string ResetFormValue = "ResetForm";
		/// <summary>
		/// Rotation inside MK; it must be a multiple of 90.
		/// </summary>
		public const string RotationKey = "R";
		public const string DefaultValueKey = "DV";
		#endregion
		#region Constants for Choice FieldChoice Option
		public const string ChoiceFieldValue = "Ch";
		/// <summary>
		/// Options of a choice field, given as text strings or as pairs of export value and display
		/// text.
		/// </summary>
		public const string OptionsKey = "Opt"; 
		#endregion
		#region Constants for TextFieldText Option
		public const string TextFieldValue = "Tx";
		/// <summary>
		/// Maximum number of characters in a text field.
		/// </summary>
		public const string MaxLenKey = "MaxLen";
		
		public const string DefaultResourcesKey = "DR";
		#endregion
		#region Constants for BMCEMC Command Tag
		/// <summary>
		/// In a text field's appearance stream, "/Tx BMC" and EMC bracket the variable text; each
		/// BMC needs a matching EMC.
		/// </summary>
		public const string BeginMarkedContentOperator = "BMC";
		public const string EndMarkedContentOperator = "EMC";
		#endregion
		// For TU.
		public const string TooltipKey = "TU";
		
		// Flags.
		public const string FlagsKey = "Flags";
		
		// Actions Constant
		public const string ImportDataAction = "ImportData";
		/// <summary>
		/// Submit-form action; the target address is given under UrlKey.
		/// </summary>
		public const string SubmitFormAction = "SubmitForm";
		public const string UrlKey = "URL";
		
		// FDF Constant
		public const string EntryKey = "E";

		public const string XCoordinateKey = "X";
		public const string FormOperatorKey = "Fo";
		public const string BlendKey = "Bl";
		public const string WidgetValue = "Widget";
		public const string IconKey = "I";
		public const string TextIndentKey = "TI";
		public const string OptionalContentKey = "OC";
		public const string IconFitKey = "IF";
		public const string IconXKey = "IX";
		public const string RolloverIconKey = "RI";
		public const string TextPositionKey = "TP";
		#endregion
		#region FDF module
		#region FDF Related Constants
		// FDF File Documents Constants
		public const string FdfHeaderMarker = "%FDF-1.2";
		public const string FdfValue = "FDF";
		/// <summary>
		/// Same text as TrailerKeyword, declared separately for FDF output.
		/// </summary>
		public const string FdfTrailerKeyword = "trailer"; 
		#endregion
		#region XFDF Related Constants
		public const string InsufficientPermissionMessage = "No sufficient permission. Owner password required";
		#endregion
		#endregion
		#region Parser module
		#region Usable string constants from the code
		public const string ParamsKey = "Params";		
		public const string DescriptionKey = "Desc";
		#endregion
		#region Char constants used for Until method.
		/// <summary>
		/// Duplicates the delimiter set of the object region under Fdf-prefixed names; the values
		/// are equal, but each set has to be edited on its own.
		/// </summary>
		public const char FdfNameDelimiter = '/';
		public const char FdfArrayStartChar = '[';
		public const char FdfArrayEndChar = ']';
		public const char FdfLineFeedChar = '\n';
		public const char FdfCarriageReturnChar = '\r';
		public const char FdfTabChar = '\t';
		public const char FdfFormFeedChar = '\f';
		public const char FdfSpaceChar = ' ';
		public const char FdfOpenParenChar = '(';
		public const char FdfCloseParenChar = ')';
		public const char FdfLessThanChar = '<';
		public const char FdfGreaterThanChar = '>';
		/// <summary>
		/// Also a content-stream operator that moves to the next line and shows a string.
		/// </summary>
		public const char SingleQuoteChar  ='\'';
		#endregion 
		#endregion	
		#region CMapCreater
		public const string RegistryKey = "Registry";
		public const string SupplementKey = "Supplement";
		public const string CidSystemInfoKey = "CIDSystemInfo";
		public const string OrderingKey = "Ordering";
		/// <summary>
		/// Default glyph width for a CID font, in thousandths of text space; PDF treats 1000 as the
		/// value when DW is absent.
		/// </summary>
		public const string DefaultWidthKey = "DW";
		public const string CidToGidMapKey = "CIDToGIDMap";
		public const string FontDescriptorKey = "FontDescriptor";
		
		public const string FontBBoxKey = "FontBBox";
		public const string AscentKey = "Ascent";
		public const string DescentKey = "Descent";
		public const string CapHeightKey = "CapHeight";
		public const string AverageWidthKey = "AvgWidth";
		public const string MaxWidthKey = "MaxWidth";
		public const string StemVKey = "StemV";
		public const string ItalicAngleKey = "ItalicAngle";
		public const string TrueTypeValue = "TrueType";
		
		/// <summary>
		/// Widths holds LastChar − FirstChar + 1 entries: FirstChar 32 and LastChar 126 need 95
		/// widths.
		/// </summary>
		public const string FirstCharKey = "FirstChar";
		public const string LastCharKey = "LastChar";
		public const string WidthsKey = "Widths";
		/// <summary>
		/// A Type0 font using Identity-H reads two-byte codes directly as CIDs. DescendantFonts
		/// holds one CIDFontType2 font, whose CIDToGIDMap of Identity makes each CID the glyph
		/// index.
		/// </summary>
		public const string Type0Value = "Type0";
		public const string CidFontType2Value = "CIDFontType2";
		public const string IdentityHValue = "Identity-H";
		public const string IdentityValue = "Identity";
		/// <summary>
		/// A stream mapping character codes to Unicode, so text can be copied or searched.
		/// </summary>
		public const string ToUnicodeKey = "ToUnicode";
		public const string AdobeValue = "Adobe";
		public const string DescendantFontsKey = "DescendantFonts";

		// nest level 3
		public const string FontFile2Key = "FontFile2";
		/// <summary>
		/// Byte length of the TrueType font program before any Filter encoding, stored beside
		/// Length in the FontFile2 stream.
		/// </summary>
		public const string Length1Key = "Length1";
		public const string StemHKey = "StemH";
		/// <summary>
		/// Same text as StemVKey, ItalicAngleKey, CidFontType2Value, CidToGidMapKey and
		/// CidSystemInfoKey respectively; each pair is two separate constants.
		/// </summary>
		public const string StemVerticalKey = "StemV";
		public const string ItalicAngleTypeKey = "ItalicAngle";
		public const string CidFontType2Name = "CIDFontType2";
		public const string CidToGidMapEntryKey = "CIDToGIDMap";
		public const string CidSystemInfoEntryKey = "CIDSystemInfo";
		#endregion
		#region Core objects
		/// <summary>
		/// An object stream packs several objects into one stream. NumberOfObjectsKey gives their
		/// count, and FirstKey gives the byte offset of the first object after the header pairs.
		/// </summary>
		public const string ObjectStreamValue = "ObjStm"; // signifies  an object stream - version V1.5.
		/// <summary>
		/// Same text as NormalAppearanceKey.
		/// </summary>
		public const string NumberOfObjectsKey = "N"; // key that signifies no of obbjects in the stream - V1.5
		public const string XRefStreamValue = "XRef"; // Type entry - V1.5
		/// <summary>
		/// Pairs of first object number and count; [0 5 10 3] covers objects 0 to 4 and 10 to 12.
		/// When absent, it defaults to [0 Size].
		/// </summary>
		public const string IndexKey = "Index"; // V1.5
		/// <summary>
		/// In a hybrid file the trailer gives the byte offset of a cross-reference stream here, so
		/// readers that support streams can find the objects listed only there.
		/// </summary>
		public const string XRefStreamOffsetKey = "XRefStm"; // V1.5
        #endregion
        #endregion
    }
}
