/*
 * Validates and decodes text values that must begin with "<>". The marker is dropped, doubled
 * backslashes are collapsed, and \x or \X escapes are replaced by decoded characters. The three
 * public methods differ only in their error message. All three funnel into Decodificate, which
 * calls HexToUnicode only when an escape is present.
 */
using System;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;

namespace KitWindowManager.Extensions
{
    internal static class StringExtensions
    {
        public static string CleanAraType(this string tipo)
        {
            if (string.IsNullOrEmpty(tipo) || !tipo.StartsWith("<>"))
            {
                throw new ApplicationException($"El tipo '{tipo}' no tiene el formato correcto.");
            }

            return Decodificate(tipo);
        }

        public static string CleanQuestion(this string question)
        {
            if (string.IsNullOrEmpty(question) || !question.StartsWith("<>"))
            {
                throw new ApplicationException($"La pregunta '{question}' no tiene el formato correcto.");
            }

            return Decodificate(question);
        }

        public static string CleanResponse(this string question)
        {
            if (string.IsNullOrEmpty(question) || !question.StartsWith("<>"))
            {
                throw new ApplicationException($"La respuesta '{question}' no tiene el formato correcto.");
            }


            return Decodificate(question);
        }

        private static string Decodificate(string data)
        {
            // Removes the two-character "<>" marker that every caller has already checked for.
            var value = data.Substring(2);
            // Collapsing doubled backslashes first means a doubled backslash before x also becomes
            // a \x escape and is then decoded.
            value = value.Replace(@"\\", @"\");
            if (value.Contains(@"\x") || value.Contains(@"\X"))
            {
                return HexToUnicode(value);
            }

            return value;
        }

        private static string HexToUnicode(string line)
        {
            // Each pass decodes one escape and rebuilds the line, looping until no \x or \X
            // remains or an escape cannot be decoded.
            while (line.Contains(@"\x") || line.Contains(@"\X"))
            {
                // A \x escape spans 4 characters, one hex byte, and a \X escape spans 6, two
                // bytes; whenever any \X is present it is handled before \x.
                var charIndex = line.IndexOf(@"\x");
                var carStr = charIndex == -1 ? "" : line.Substring(charIndex, 4);
                var ln = 4;
                if (line.Contains(@"\X"))
                {
                    charIndex = line.IndexOf(@"\X");
                    carStr = line.Substring(charIndex, 6);
                    ln = 6;
                }

                if (string.IsNullOrEmpty(carStr))
                {
                    return line;
                }

                // Picks each pair of hex digits out of the escape, so \x41 yields the single byte
                // 0x41.
                var pattern = new Regex(@"(?<hex>[0-9A-F]{2})", RegexOptions.IgnoreCase | RegexOptions.Compiled);
                var matches = pattern.Matches(carStr);
                // Without hex pairs the escape stays in the line, so returning here keeps the loop
                // from repeating forever.
                if (matches.Count == 0)
                {
                    return line;
                }

                var bytes = matches.Cast<Match>().Select(m => Convert.ToByte(m.Groups["hex"].Value, 16)).ToArray();

                // The bytes are decoded as UTF-7, which maps ASCII bytes such as 0x41 to "A".
                var decodedPart = new string(Encoding.UTF7.GetChars(bytes));
                // Finds the escape again and splices the decoded text over its ln characters, e.g.
                // ab\x41c becomes abAc.
                var anchor = line.IndexOf(carStr);
                var newline = string.Empty;
                if (anchor == 0)
                {
                    newline = decodedPart;
                    newline += line.Substring(anchor + ln);
                }
                else
                {
                    newline = line.Substring(0, anchor);
                    newline += decodedPart;
                    // A tail is appended only when characters follow the escape.
                    if (line.Length > anchor + ln)
                    {
                        newline += line.Substring(anchor + ln);
                    }
                }

                line = newline;
            }

            return line;
        }
    }
}
