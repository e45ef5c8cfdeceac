/*
 * Provides null-tolerant string extension helpers for slicing, testing, case-insensitive matching,
 * splitting and normalising. A null receiver gives an empty string, false or an empty array rather
 * than an exception in every method except IsNullEmptyOrWhiteSpace, which returns true for null.
 * The methods share no state and can be called in any order.
 */
using System;


namespace Belbenix_Ext
{
    public static class StringExt
    {
        public static string Left(this string s, int left)
        {
            if (s == null)
            {
                return string.Empty;
            }

            // When the string is already shorter than the requested count, the whole string comes
            // back unchanged.
            if (s.Length < left)
            {
                return s;
            }

            return s.Substring(0, left);
        }

        public static string Mid(this string s, int startIndex)
        {
            if (s == null)
            {
                return string.Empty;
            }
            return s.Substring(startIndex);
        }

        public static string Mid(this string s, int startIndex, int length)
        {
            if (s == null)
            {
                return string.Empty;
            }
            return s.Substring(startIndex, length);
        }

        /// <summary>
        /// Takes the last length characters, e.g. "abcdef".Right(2) gives "ef", because the start
        /// index is 6 - 2 = 4; strings no longer than length are returned whole.
        /// </summary>
        public static string Right(this string s, int length)
        {
            if (string.IsNullOrEmpty(s))
            {
                s = string.Empty;
            }
            else if (s.Length > length)
            {
                s = s.Substring(s.Length - length, length);
            }

            return s;
        }

        public static bool IsNumeric(this string s)
        {
            if (s == null)
            {
                return false;
            }

            double num;
            // Parsing uses the current culture, so whether a decimal separator such as "," or "."
            // is accepted depends on the running thread's culture.
            return double.TryParse(s, out num);
        }

        public static bool IsNotNullEmptyOrWhiteSpace(this string s)
        {
            if (s == null)
            {
                return false;
            }
            // Trim strips all leading and trailing whitespace, so "   " trims to "" and counts as
            // blank.
            return (s.Trim() != "");
        }

        public static bool IsNullEmptyOrWhiteSpace(this string s)
        {
            // The inner call already maps null to false, so null yields true here without
            // throwing.
            return (!s.IsNotNullEmptyOrWhiteSpace());
        }

        public static string ReplaceAnyCase(this string originalString, string stringToReplace, string stringToReplaceWith)
        {
            if (originalString == null || stringToReplace == null || stringToReplaceWith == null)
            {
                return string.Empty;
            }
            // The search text is used as a regular expression pattern, so characters such as "."
            // or "*" act as pattern syntax rather than literal text.
            return System.Text.RegularExpressions.Regex.Replace(originalString, stringToReplace, stringToReplaceWith, System.Text.RegularExpressions.RegexOptions.IgnoreCase);
        }

        public static bool ContainsAnyCase(this string originalString, string stringToSearchFor)
        {

            if (originalString == null || stringToSearchFor == null)
            {
                return false;
            }
            // An empty search string makes IndexOf return 0, so it counts as found.
            return originalString.IndexOf(stringToSearchFor, StringComparison.OrdinalIgnoreCase) >= 0;
        }

        public static string[] SplitAndRemoveEmptyEntries(this string originalString, string splitCharacter)
        {
            if (originalString == null || splitCharacter == null)
            {
                return new string[] { };
            }
            // Each character of splitCharacter is a separate delimiter, e.g. ",;" splits on either
            // comma or semicolon.
            return originalString.Split(splitCharacter.ToCharArray(), StringSplitOptions.RemoveEmptyEntries);
        }

        public static string ToLowerTrim(this string s)
        {
            if (s == null)
            {
                return string.Empty;
            }
            // Lower-casing uses the current culture.
            return s.ToLower().Trim();
        }

        public static string ToStringInvCul(this string s)
        {
            if (s == null)
            {
                return string.Empty;
            }
            return s.ToString(System.Globalization.CultureInfo.InvariantCulture);
        }
    }
}
