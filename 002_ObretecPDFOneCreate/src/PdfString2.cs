/*
 * Turns PDF string syntax into .NET text and back. The static parsers take a buffer whose first
 * character is the opening delimiter and walk it with an index until the matching ')' or '>'. They
 * return either plain text or a new string object whose IsHex flag records the form it came from,
 * and a Unicode marker yields a PdfString instead. Write does the reverse for an instance: it puts
 * out the delimiters, optionally prefixes a byte-order mark, runs the content through the writer's
 * encryption state when the document is encrypted, converts it to char codes for hex output and
 * escapes the rest.
 */
using System.Text;
using System.Globalization;
using System.IO;
using System;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// A PDF string object.
	/// </summary>
	internal class PdfString2:  PDFObject
	{
		/// <summary>
		/// The decoded content; ToString, Equals, GetHashCode and Clone all work from it.
		/// </summary>
		private string text;
		/// <summary>
		/// Consulted only by GetHashCode, and only when text is null.
		/// </summary>
		internal byte[] Bytes;
		/// <summary>
		/// Chooses '&lt;' '&gt;' over '(' ')' in Write and switches the content to char codes
		/// there; set only by the two-argument constructor.
		/// </summary>
		protected bool IsHex;
		/// <summary>
		/// When true, Write prefixes U+FEFF and encrypts through big-endian UTF-16 instead of
		/// ASCII.
		/// </summary>
		private bool isUnicode;

		///<summary></summary>
		public PdfString2()
		{
			text = "";
			IsHex = false;
			isUnicode = false;
		}

		///<summary></summary>
		public PdfString2(string s)
		{
			text = s;
			IsHex = false;
			isUnicode = false;
		}

		///<summary>Creates a string that is written in hex form when isHex is set</summary>
		public PdfString2(string s, bool isHex)
		{
			text = s;
			IsHex = isHex;
			isUnicode = false;
		}

		///<summary>
		///Returns the text with a fixed marker sequence removed.
		///</summary>
		public string StripMarkers()
		
		{
			if(text != null)
			{
				// Removes every occurrence of a fixed sequence; a null text is returned unchanged.
				return text.Replace(string.Intern(StringDecoder.StringDecryptor.Decrypt("nnba", 2109080029)), "");
			}
			return text;
		}

		///<summary>
		///Parses a PDF string. Strings starting with '<' are read as hex strings, all others as literal strings.
		///</summary>
		public static string Parse(string fromBuff)
		{
			// Only the first character is examined; anything other than '<' goes to the literal
			// parser, which expects fromBuff[0] to be the opening '('.
			if (fromBuff[0]=='<')
				return DecodeHex(fromBuff);
			return ParseLiteral(fromBuff);
		}
		///<summary>
		///Parses a literal or hex string from a buffer
		///</summary>
		public static PdfString2 Parse(byte[] fromBuff)
		{
			// Unlike the string overload, a first byte that is neither '(' nor '<' is rejected
			// with a PDFException.
			switch ((char)fromBuff[0])
			{
				case '(':
					return ParseLiteral(fromBuff);
				case '<':
					return DecodeHex(fromBuff);
			}
			throw new PDFException(PdfConstants.ResourceStore.GetString( string.Intern(
				StringDecoder.StringDecryptor.Decrypt("cacmdcjmdcancchnmbonkbfomamogbdpepjpcbbanaiabapadagbjpmb", 1114685881))));
		}

		///<summary>
		///Converts the input literal string back to normal form. This function removes the '(' and ')' of the boundaries.
		///Every CR or LF becomes one LF character (\n); a backslash followed by an end of line is dropped together with it.
		///Literal strings are supposed to have '\\' for '\'
		///Strings starting with the bytes 254 and 255 are returned as Unicode strings.
		///</summary>
		protected static PdfString2 ParseLiteral(byte[] fromBuff)
		{
			char b = default(char);
			string d = default(string);
			string c = "";			//string for string
			// e is the parenthesis depth, starting at 1 for the opening '(' at index 0, and f is
			// the read position; the loop ends when the matching ')' brings the depth to 0. For
			// (a(b)c) the depth goes 1, 2, 1, 0 and the result is a(b)c, with the inner pair kept.
			int e=1;
			int f=1;
			while(e>0)
			{
				// The buffer must contain the balancing ')' because each read advances f without a
				// length check.
				b = (char)fromBuff[f++];
				switch(b)
				{
					case '(':
						e++;
						c+=b;
					break;
					case ')':
						e--;
						if (e!=0)
							c+=b;
					break;
					case '\\':
						b = (char)fromBuff[f++];
						switch(b)
						{
							case 'n':
								c +='\n';
							break;
							case 'r':
								c +='\r';
							break;
							case 't':
								c +='\t';
							break;
							case 'b':
								c +='\b';
							break;
							case 'f':
								c +='\f';
							break;
							case '\r':
							case '\n':
								// A backslash before an end-of-line run skips the whole run, so
								// that line break adds nothing to the text.
								do
								{
									b = (char)fromBuff[f++];
								}while(b=='\r' || b=='\n');
								f--; //corrects for the above extra read
							break;
							case '(':
							case ')':
							case '\\':
								c+=b;
							break;
							case '0':case '1':case '2':case '3':case '4':case '5':case '6':case '7':
								// Collects the first digit and up to two more; a group shorter
								// than three digits is padded with a fixed prefix before it is
								// parsed, and a parse failure is reported as a PDFException.
								d="";
								do
								{
									d+=b;
									b = (char)fromBuff[f++];
								}while(b >= '0' && b <= '7' && d.Length<3);
								f--; //corrects for the above extra read
								if (d.Length<3)
									d = string.Intern(StringDecoder.StringDecryptor.Decrypt("aaen", 1435816912)) + d;
								try
								{
									c+= (char)Convert.ToInt32(d, 8);
								}
								catch
								{
									throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(
										StringDecoder.StringDecryptor.Decrypt("ldocmffdmfmdlfdeffkedfbffeifpepfjcggkdngieehcdlhkdci", 1493577202))));
								}
							break;
							default:
								c+=b;
							break;
						}
					break;
					case '\r':
					case '\n':
						// Each CR or LF in the run adds its own '\n', so an unescaped CR LF pair
						// becomes two '\n' characters; f-- puts back the first character after the
						// run.
						c+='\n';
						b = (char)fromBuff[f++];
						while (b=='\r' || b=='\n')
						{
							c+='\n';
							b = (char)fromBuff[f++];
						}
						f--;
					break;
					default:
						c+=b;
					break;
				}
			}
			// The leading characters 0xFE 0xFF mark Unicode: they are dropped and the rest goes to
			// a PdfString with the flag true, otherwise a PdfString2 with IsHex false is returned.
			if (c.Length > 1 && c[0] == '\u00FE' && c[1] == '\u00FF')
				return new PdfString(c.Substring(2), true);
			return new PdfString2(c, false);
		}
		///<summary>
		///Reads a hex string up to its closing '>'. Whitespace is skipped and an odd number of digits is padded with '0'.
		///Strings carrying the Unicode marker are read as groups of 4 digits, all others as groups of 2.
		///</summary>
		private static PdfString2 DecodeHex(byte[] fromBuff)
		{
			char b;
			string c= "";			//string for storing the hex digits
			bool e=false;  //for identifying if the closing '>' has been read
			bool f = false; //for identifying if the Unicode marker is present
			// i starts at 1 to skip the opening '<'.
			int i =1;
			int m, n, p, r;
			StringBuilder d = new StringBuilder();
			while (!e)
			{
				b = (char)fromBuff[i++];
				switch (b)
				{
					case '0':case '1':case '2':case '3':case '4':case '5':case '6':case '7':case '8':case '9':
					case 'A':case 'B':case 'C':case 'D':case 'E':case 'F':
					case 'a':case 'b':case 'c':case 'd':case 'e':case 'f':
						c+=b;
						break;
					case '>':
						e = true;
						break;
					// NUL and PDF whitespace between digits are ignored; any other non-hex
					// character throws.
					case '\0':
					case '\t':
					case '\n':
					case '\f':
					case '\r':
					case ' ':
						break;
					default:
						throw new PDFException(PdfConstants.ResourceStore.GetString(
							string.Intern(StringDecoder.StringDecryptor.Decrypt("dehlfgolkgfmcfmmkfdnefknmebonciohepohfgpndnpnbealdlagdcb", 1977464570))));
				}
			}
			// An odd digit count gets a trailing '0', so <ABC> is read as AB C0, giving characters
			// 0xAB and 0xC0.
			if (c.Length % 2 != 0)
				c+='0';
			// The first four digits are compared in lowercase against a fixed marker; when they
			// match, the marker is dropped and the rest is read four digits per character, so
			// 00410042 gives AB.
			if (c.Length >= 4 && c.Substring(0, 4).ToLower(CultureInfo.InvariantCulture).Equals(string.Intern(StringDecoder.StringDecryptor.Decrypt("nipkjiglhinleiem", 448900903))))
			{
				c = c.Substring(4);
				c = c.PadRight((c.Length + 3) / 4 * 4, '0');
				f=true;
				m=0;
				n=c.Length;
				while(m<n)
				{
					d.Append((char)int.Parse(c.Substring(m,4),NumberStyles.HexNumber, CultureInfo.InvariantCulture));
					m+=4;
				}
			}
			else
			{
				p = 0;
				r = c.Length;
				while (p<r)
				{
					d.Append((char)int.Parse(c.Substring(p,2),NumberStyles.HexNumber, CultureInfo.InvariantCulture));
					p+=2;
				}
			}
			// A marked string comes back as a PdfString; otherwise the result is a PdfString2 with
			// IsHex true, so Write puts it out in hex form again.
			if (f)
				return new PdfString(d.ToString());
			return new PdfString2(d.ToString(), true);
		}
		///<summary>
		///Converts each character to a single byte. A simple passthru algorithm
		///</summary>
		public static byte[] ToBytes(string s) //a simple passthru algorithm
		{
			// The cast keeps only the low 8 bits of each character, so U+0141 becomes 0x41; the
			// output always has one byte per character.
			int a=s.Length;
			byte[] b = new byte[a];
			int c=0;
			while (c<a)
			{
				b[c]=(byte)s[c];
			    c++;
			}
			return b;
		}
		///<summary>
		///Converts the input literal string back to normal form. This function removes the '(' and ')' of the boundaries.
		///Every CR or LF becomes one LF character (\n); a backslash followed by an end of line is dropped together with it.
		///Literal strings are supposed to have '\\' for '\'
		///</summary>
		public static string ParseLiteral(string fromBuff)
		{
			char b = default(char);
			string d = default(string);
			string c = "";			//string for string
			// Same walk as the byte-array overload, but it returns the plain text and never checks
			// for a Unicode marker.
			int e=1;
			int f=1;
			while(e>0)
			{
				b = fromBuff[f++];
				switch(b)
				{
					case '(':
						e++;
						c+=b;
						break;
					case ')':
						e--;
						if (e!=0)
							c+=b;
						break;
					case '\\':
						b = fromBuff[f++];
						switch(b)
						{
							case 'n':
								c +='\n';
								break;
							case 'r':
								c +='\r';
								break;
							case 't':
								c +='\t';
								break;
							case 'b':
								c +='\b';
								break;
							case 'f':
								c +='\f';
								break;
							case '\r':
							case '\n':
								do
								{
									b = fromBuff[f++];
								}while(b=='\r' || b=='\n');
								f--; //corrects for the above extra read
								break;
							case '(':
							case ')':
							case '\\':
								c+=b;
								break;
							case '0':case '1':case '2':case '3':case '4':case '5':case '6':case '7':
								d="";
								do
								{
									d+=b;
									b = fromBuff[f++];
								}while(b >= '0' && b <= '7' && d.Length<3);
								f--; //corrects for the above extra read
								// Short digit groups get a fixed prefix here too; a
								// FormatException from the parse is rethrown as a PDFException
								// carrying its message.
								if (d.Length<3)
									d = string.Intern(StringDecoder.StringDecryptor.Decrypt("dblh", 1752726243)) + d;

								try
								{
									c+= (char)Convert.ToInt32(d, 8);
								}
								catch (System.FormatException e2)
								{
									throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(
										StringDecoder.StringDecryptor.Decrypt("mggoninoniepmilpgicaeijaghabaihbkfoblgfcjhmcdgddlgkd", 753788451))) + e2.Message);
								}
								break;
							default:
								c+=b;
								break;
						}
						break;
					case '\r':
					case '\n':
						c+='\n';
						b = fromBuff[f++];
						while (b=='\r' || b=='\n')
						{
							c+='\n';
							b = fromBuff[f++];
						}
						f--;
						break;
					default:
						c+=b;
						break;
				}
			}
			return c;
		}

		///<summary>
		/// Reads a hex string up to its closing '>'. Whitespace is skipped, an odd number of digits is padded with '0'
		/// and a leading Unicode marker is dropped. The digits are read in groups of 2.
		///</summary>
		public static string DecodeHex(string fromBuff)
		{
			char b;
			string c= "";			//string for storing the hex digits
			bool e=false;  //for identifying if the closing '>' has been read
			// f starts at 1 to skip the opening '<'.
			int f=1;
			int i;
			StringBuilder d = new StringBuilder();
			while (!e)
			{
				b = fromBuff[f++];
				switch (b)
				{
					case '0':case '1':case '2':case '3':case '4':case '5':case '6':case '7':case '8':case '9':
					case 'A':case 'B':case 'C':case 'D':case 'E':case 'F':
					case 'a':case 'b':case 'c':case 'd':case 'e':case 'f':
						c+=b;
						break;
					case '>':
						e = true;
						break;
					case '\0':
					case '\t':
					case '\n':
					case '\f':
					case '\r':
					case ' ':
						break;
					default:
						throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(
							StringDecoder.StringDecryptor.Decrypt("dlkcfnbdknidcmpdkmgeemnemlefnjlfhlcghmjgnkahnihhlkohgkfi", 1518676586))));
				}
			}
			if (c.Length % 2 != 0)
				c+='0';
			// The leading marker, compared in uppercase, is only dropped rather than switching to
			// four-digit groups, so every character still comes from two digits.
			if (c.Length >= 4 && c.Substring(0, 4).ToUpper(CultureInfo.InvariantCulture).Equals(string.Intern(StringDecoder.StringDecryptor.Decrypt("gfhdcfodaffeneme", 750139152))))
				c = c.Substring(4);
			i = 0;
			while (i<c.Length)
			{
				d.Append((char)int.Parse(c.Substring(i,2),NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture));
				i+=2;
			}
			return d.ToString();
		}

		/// <summary>
		/// Converts the input literal string back to normal form. 
		/// </summary>
		/// <param name="fromBuff"> The input string. </param>
		/// <returns> Literal string as a string. </returns>
		public static string Unescape(string fromBuff) 
		{
			char b ='\0';
			string c = "";			
			int d = -1;
			int e;
			string g;
			char n ='\0';
			// Null and empty input are returned as they are.
			if (fromBuff == null) 
			{
				return fromBuff;
			}
			if (fromBuff.Length == 0) 
			{
				return fromBuff;
			}
			e = fromBuff.Length;
			// d starts at -1 and is incremented before each test, so the first pass reads index 0.
			while ((d = d + 1) < e) 
			{
				b = fromBuff[d];
				if (b != '\\') 
				{
					c = c + fromBuff[d];
					continue;
				}
				// Reads the character after a backslash; each handled escape advances d past it so
				// it is not copied again.
				n = fromBuff[d + 1];
				switch (n) 
				{
					// A backslash before CR drops both; with any other unlisted character the
					// default case drops only the backslash, and that character is copied on the
					// next pass.
					case '\r':
						d++;
						break;
					case '(' :
						c = c + '(';	
						d++;
						break;
					case ')' :
						c = c + ')';
						d++;
						break;
					case '\\':
						c = c + '\\';	
						d++;
						break;
					case 'b':
						c = c + '\b';
						d++;
						break;
					case 't':
						c = c + '\t';
						d++;
						break;
					case 'n':
						c = c + '\n';
						d++;
						break;
					case 'f':
						c = c + '\f';
						d++;
						break;	
					case 'r':
						c = c + '\r';
						d++;
						break;
					case '0':case '1':case '2':case '3':case '4':case '5':case '6':case '7':
						// Gathers up to three digits starting at the one after the backslash and
						// leaves d on the last; \101 gives 101, which base 8 turns into 65, 'A'.
						// Shorter groups get a fixed prefix first, and a conversion failure
						// becomes a PDFException.
						g = "";
						while (g.Length < 3 && d + 1 < e && fromBuff[d + 1] >= '0' && fromBuff[d + 1] <= '7')
						{
							d++;
							g = g + fromBuff[d];
						}
						if (g.Length < 3)
						{
							g = string.Intern(StringDecoder.StringDecryptor.Decrypt("jleo", 528671881)) + g;
						}
						try 
						{
							c = c + ((char)Convert.ToInt32(g, 8)).ToString();
						} 
						catch 
						{
							throw new PDFException(PdfConstants.ResourceStore.GetString(string.Intern(
								StringDecoder.StringDecryptor.Decrypt("gdejhfljhfckgfjkafaloehlaeolkefmecmmfddndeknncbofdio", 1171756013))));
						}
						break;
					default:
						break;
				}
			}
			return c;
		}
		///<summary>
		/// writes to an output stream.Writes the normal string backs into litral form. Performs rudimentory error checking
		///</summary>
		public override int Write(PdfWriter writer)
		{
			// a counts the bytes written, starting at 2 for the two delimiters, and is the return
			// value.
			int a=2; //to compensate for the opening and closing delimiters
			StringBuilder ssb = new StringBuilder(text);
			byte[] e  = null;
			byte[] f ;
			BinaryWriter c = writer.Writer; 
			try
			{
				if(!IsHex)  //Dependant on whether User Asked us to paint characters as Hex 
					c.Write((byte)'(');
				else
					c.Write((byte)'<');
				// The Unicode form carries a leading U+FEFF that is encrypted and written along
				// with the text.
				if (isUnicode)
					ssb = new StringBuilder('\uFEFF' + text);
				if (ssb.Length > 0)
				{
					// When encrypting, plain text goes through ASCII bytes and is kept in e, while
					// Unicode text goes through big-endian UTF-16 and returns into ssb; both are
					// passed to x499179fab97c5058 with writer.LastObjectNumber and 0.
					if (writer.EncryptionState!=null && writer.IsEncrypted)
					{
						if (!isUnicode)
						{
							e = ToBytes(ssb.ToString());
							e = writer.EncryptionState.EncryptObject(e, writer.LastObjectNumber, 0); 
						}
						else
						{
							f = System.Text.Encoding.BigEndianUnicode.GetBytes(ssb.ToString());
							f = writer.EncryptionState.EncryptObject(f, writer.LastObjectNumber, 0); 
							ssb = new StringBuilder(System.Text.Encoding.BigEndianUnicode.GetString(f)); 
						}
					}
					// Hex char-code conversion runs when the document is encrypted or there is no
					// encryption state at all; with a state present but not encrypting, it is
					// skipped.
					if (IsHex && (writer.IsEncrypted || writer.EncryptionState == null))
					{
						if (!isUnicode)
							ssb = new StringBuilder(PdfConverter.StringToCharCodes(ssb.ToString()));
						else
							ssb = new StringBuilder(PdfConverter.EncodeCharCodes(ssb.ToString()));
					}
					// For encrypted non-Unicode text, the encrypted bytes replace any earlier ssb
					// content as a number list.
					if (e != null)
						ssb = new StringBuilder(PdfConverter.BytesToNumberList(e));
					// Encrypted literal output writes the bytes in e after PdfString.EscapeBytes;
					// all other paths escape ssb, write it through PdfConverter.StringToBytes and
					// count its length.
					if (writer.EncryptionState!=null && writer.IsEncrypted && !IsHex)
					{
						e = PdfString.EscapeBytes(e);
						c.Write(e);
						a+= e.Length;
					}
					else
					{
						ssb = new StringBuilder(Escape(ssb.ToString()));
						c.Write(PdfConverter.StringToBytes(ssb.ToString()));
						a+= ssb.Length;
					}
				}
				if(!IsHex)  //Dependant on whether User Asked us to paint characters as Hex 
					c.Write((byte)')');
				else
					c.Write((byte)'>');
			}
			catch(System.IO.IOException e3)
			{
				// IO failures surface as a PDFException with the same message.
				throw new PDFException(e3.Message);
			}
			return a;
		}
		///<summary>
		/// returns a clone
		///</summary>
		public override PDFObject Clone()
		{
			// Only text is copied; the clone gets IsHex and isUnicode false from the one-argument
			// constructor.
			PdfString2 a = new PdfString2(text);
			return a;
		}
		///<summary>Overrides the inherited GetHashCode to generate a hashcode for the string.</summary>
		public override int GetHashCode()
		{
			// Hashes text to match Equals; when text is null, the hash of the Bytes array is by
			// reference.
			if(text!=null)
				return text.GetHashCode();
			else if(Bytes!=null)
				return Bytes.GetHashCode();
			else
				return 0; 
		}
		///<summary>Overrides the inherited Tostring</summary>
		public override string ToString()
		{
			return text;
		}
		///<summary>
		/// overrides the object equals. Square brackets are not checked
		///</summary>
		public override bool Equals(object obj)
		{
			// Equality is decided by text alone, so two instances differing only in IsHex or
			// isUnicode are equal; any object that is not a PdfString2 is unequal.
			PdfString2 a = obj as PdfString2; 
			if(a!=null)
			{
				if(string.Equals(text, a.text))
					return true;
				return false;
			} 
			else
				return false;
		}
		///<summary>encodes normal string inot literal format for PDF</summary>
		public static string Parenthesize(string text)
		{
			// Adds the delimiters without escaping; call Escape first if the text may hold
			// parentheses or backslashes.
			return ("(" + text + ")");
		}
		///<summary>encodes normal string inot literal format for PDF</summary>
		public static string Escape(string text) //encodes normal string inot literal format for PDF
		{
			StringBuilder b;
			// Null and empty input are returned unchanged.
			if (text == null)
			{
				return text;
			}
			if (text.Equals(""))
			{
				return text;
			}
			b = new StringBuilder();
			char c =' ';
			int d;
			
			for (d = -1; ++d < text.Length;)
			{
				c = text[d];
				// Parentheses and backslash get a fixed prefix before the character itself, while
				// each control character is replaced by a fixed sequence; all other characters
				// pass through.
				switch (c)
				{
					case ')': 
						b.Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("knmn", 39246974))+c);
						break;
					case '(': 
						b.Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("cpim", 1964755094))+c);
						break;
					case '\b':	
						b.Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("ncfjadmj", 1086362833)));
						break;
					case '\t':	
						b.Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("ckeghllg", 1837392966)));
						break;
					case '\n':	
						b.Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("gbjbfcac", 927733946)));
						break;
					case '\f':	
						b.Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("hoekoolk", 1780262027)));
						break;
					case '\r':
						b.Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("coomfpfn", 1104006790)));
						break;
					case '\\':
						b.Append(string.Intern(StringDecoder.StringDecryptor.Decrypt("pjhk", 94807875))+c);
						break;
					default:	
						b.Append(c);
						break;
				}
			}
			return b.ToString();
		}
	}
}
