/*
 * Expands placeholder tokens in page text into document values. IsPageNumberValid reports whether
 * a string matches any of the seven static patterns. FormatPageNumbers runs seven substitution
 * passes in a fixed order, feeding each pass's output into the next. Every pattern is anchored to
 * the whole string, so a pass changes the text only when the entire current string is a token. The
 * values come from the PDFDocument's writing page number, page count, FileName and author, plus
 * the current time.
 */
using System;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Text;
using System.Text.RegularExpressions;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Provides utility methods for replacing placeholders in page text.
	/// </summary>
	internal class PageNumberFormatter
	{
        #region methods
        /// <summary>
        /// Tries the seven patterns in turn and returns true at the first whole-string match; a
        /// null argument makes Regex.Match throw.
        /// </summary>
        internal static bool IsPageNumberValid(string dateFormat)
        {
            Match dateMatch = datePattern.Match(dateFormat);
            if (dateMatch.Success)
                return true;

            dateMatch = pageNumberPattern.Match(dateFormat);
            if (dateMatch.Success)
                return true;

            dateMatch = pageCountPattern.Match(dateFormat);
            if (dateMatch.Success)
                return true;

            dateMatch = fileNamePattern.Match(dateFormat);
            if (dateMatch.Success)
                return true;

            dateMatch = fullPathPattern.Match(dateFormat);
            if (dateMatch.Success)
                return true;

            dateMatch = directoryPattern.Match(dateFormat);
            if (dateMatch.Success)
                return true;

            dateMatch = authorPattern.Match(dateFormat);
            if (dateMatch.Success)
                return true;

            return false;
        }

        // Substitutes the page number, page count, date, file name, full path, directory and author
        internal static string FormatPageNumbers(string dateFormat, PDFDocument doc)
        {
            Match dateMatch = pageNumberPattern.Match(dateFormat);
            StringBuilder formatedDate = new StringBuilder();
            // Slot j holds the value for pass j. Slot 2, the date, is filled inside the loop
            // because its format comes from that pass's match.
            string[] parsed = new string[7];
            parsed[0] = Convert.ToString(doc.writingPageNo, CultureInfo.InvariantCulture);
            parsed[1] = doc.GetPageCount().ToString(CultureInfo.InvariantCulture);
            DateTime currentTime = DateTime.Now;
            // Path.GetFullPath throws for a null or empty FileName, and all three path values are
            // computed even when no path token is present, so FileName must be set before calling.
            parsed[3] = Path.GetFileName(doc.FileName);
            parsed[4] = Path.GetFullPath(doc.FileName);
            parsed[5] = Path.GetDirectoryName(doc.FileName);
            parsed[6] = doc.docInfo.Author;

            // Pass order is page number, page count, date, file name, full path, directory,
            // author.
            for (int j = 0; j < parsed.Length; j++)
            {
                switch (j)
                {
                    case 0:
                        dateMatch = pageNumberPattern.Match(dateFormat);
                        break;
                    case 1:
                        dateMatch = pageCountPattern.Match(dateFormat);
                        break;
                    case 2:
                        dateMatch = datePattern.Match(dateFormat);
                        // datePattern defines no capture groups, so Groups[5] is an unmatched
                        // group with an empty value. An empty format string gives the general
                        // date/time pattern of the invariant culture.
                        string format = dateMatch.Groups[5].ToString();
                        parsed[2] = currentTime.ToString(format, CultureInfo.InvariantCulture);
                        break;
                    case 3:
                        dateMatch = fileNamePattern.Match(dateFormat);
                        break;
                    case 4:
                        dateMatch = fullPathPattern.Match(dateFormat);
                        break;
                    case 5:
                        dateMatch = directoryPattern.Match(dateFormat);
                        break;
                    case 6:
                        dateMatch = authorPattern.Match(dateFormat);
                        break;
                }

                // Rebuilt on every pass: text before each match is copied, the match is replaced,
                // and the tail after the last match is appended after the loop. Because of the
                // anchors, the loop runs at most once.
                formatedDate = new StringBuilder();
                int startIndex = 0;

                while (dateMatch.Success)
                {
                    // For patterns without groups, Groups[1] is empty, so IsNonEmpty is true and
                    // the match becomes parsed[j]. Only authorPattern can capture letters in group
                    // 1.
                    if (dateMatch.Groups[1] == null || dateMatch.Groups[1].Equals(""))
                    {
                        formatedDate.Append(dateFormat.Substring(startIndex, dateMatch.Index - startIndex));
                        startIndex = dateMatch.Index + dateMatch.Length;
                        formatedDate.Append(Convert.ToString(parsed[j], CultureInfo.InvariantCulture));
                    }
                    else if (IsNonEmpty(dateMatch.Groups[1].ToString()))
                    {
                        formatedDate.Append(dateFormat.Substring(startIndex, dateMatch.Index - startIndex));
                        startIndex = dateMatch.Index + dateMatch.Length;
                        formatedDate.Append(Convert.ToString(parsed[j], CultureInfo.InvariantCulture));
                    }
                    else
                    {
                        formatedDate.Append(dateFormat.Substring(startIndex, dateMatch.Index - startIndex));
                        startIndex = dateMatch.Index + dateMatch.Length;
                        // When group 1 captured text, the match keeps only what follows it. For
                        // "Pn-5", group 1 is "Pn", so this pass writes "-5" instead of the author.
                        string spaces = GetSpacedString(dateMatch.Groups[0].Value, dateMatch.Groups[1].Length);
                        formatedDate.Append(spaces);
                    }
                    dateMatch = dateMatch.NextMatch();
                }
                formatedDate.Append(dateFormat.Substring(startIndex, dateFormat.Length - startIndex));
                // Feeding the result back lets a later pattern match text produced by an earlier
                // pass.
                dateFormat = formatedDate.ToString();
            }
            // After the last pass, this equals dateFormat. For example, "(n;yyyy-mm-dd)" with
            // writingPageNo 3 becomes "3" in pass 0, and no later pattern matches "3".
            return formatedDate.ToString();
        }

		/// <summary>
		/// Returns tildeString without its first tildeLength characters; ("abcd", 1) gives "bcd",
		/// and a tildeLength at or past the end gives an empty string.
		/// </summary>
		private static string GetSpacedString(
			string tildeString, 
			int tildeLength)
		{
			char[] charString = tildeString.ToCharArray(0, tildeString.Length);
			StringBuilder spacedString = new StringBuilder();
            int i = tildeLength;
			while (i < tildeString.Length)
			{
				spacedString = spacedString.Append(charString[i]);
                i++;
			}

			return spacedString.ToString();
		}

		/// <summary>
		/// Returns one '~' fewer than the length of str: "abc" gives "~~", and an empty string
		/// gives an empty result.
		/// </summary>
		private static string GetTildeString(string str)
		{
			StringBuilder Tilde = new StringBuilder();
            double length = str.Length - 1;
            for (int i = 0; i < length; i++)
            {
                Tilde = Tilde.Append('~');
            }

			return Tilde.ToString();
		}

		/// <summary>
		/// Returns true only for a zero-length string; one or more characters give false, and null
		/// throws.
		/// </summary>
		internal static bool IsNonEmpty(string str)
		{
			int i = str.Length;
            if (i - 1 >= 0)
                return false;
			return true;
		}
		#endregion

        /// <summary>	
        /// Returns an empty colour for the given colour string.
        /// </summary>
        /// <param name="str"> RGB colour string</param>
        /// <returns>An empty System.Drawing.Color.</returns>
        public static Color ParseColor(string str)
        {
            Color color = Color.Empty;
            if (str != null)
            {
                Regex col = new Regex(PdfReader2.TokenSeparator + @"^(\d+)(\s)(\d+)" + PdfReader2.TokenSeparator + @"(\s)(\d+)$");
            }

            return color;
        }

        #region Methods
        public static bool IsFirstPage(string str)
        {
            // Null or non-matching input leaves neg at 1, so the result is false; only a parsed
            // value of 0 returns true.
            int neg = 1;
            if (str != null)
            {
                Regex negReg = new Regex(PdfReader2.TokenSeparator + @"^(#?M?D?Y?|#?D?M?Y?|#?D?Y?M?)" + PdfReader2.TokenSeparator + "[-](\\d+)$");

                Match matNeg = negReg.Match(str);

                if (matNeg.Success)
                {
                    // The group index counts any capturing groups inside
                    // PdfReader2.TokenSeparator. int.Parse throws on text that is not an in-range
                    // integer.
                    neg = int.Parse(matNeg.Groups[3].ToString(), CultureInfo.InvariantCulture);

                }
            }
            return neg == 0;
        }

        #endregion

        #region Declarations
        /// <summary>
        /// Each of these six patterns accepts exactly one literal token, with the parentheses
        /// escaped, compared case-insensitively against the whole string.
        /// </summary>
        private static Regex datePattern = new Regex(@"^\(n;yyyy-mm-ddThh:mm:ssZ\)$", RegexOptions.IgnoreCase);
        private static Regex pageNumberPattern = new Regex(@"^\(n;yyyy-mm-dd\)$", RegexOptions.IgnoreCase);
        private static Regex pageCountPattern = new Regex(@"^\(n;yyyymmddhhmmss\)$", RegexOptions.IgnoreCase);
        private static Regex fileNamePattern = new Regex(@"^\(n;yyyymmddZ\)$", RegexOptions.IgnoreCase);
        private static Regex fullPathPattern = new Regex(@"^\(n;dd\*mm\*yyyy\)$", RegexOptions.IgnoreCase);
        private static Regex directoryPattern = new Regex(@"^\(n;D:yyyyMMddHHmmss\)$", RegexOptions.IgnoreCase);
        /// <summary>
        /// Optional '#', a group of optional letters and '#' signs, a hyphen, then digits; "#-5"
        /// leaves group 1 empty and is replaced by the author.
        /// </summary>
        private static Regex authorPattern = new Regex(@"^#?(P?p?#?n?p?#?#?P?p?i?#?n?P?i?c?#?C?c?#?#?n?#?)" + @"[-]" + @"(\d+)$", RegexOptions.IgnoreCase);
        #endregion
	}
}
