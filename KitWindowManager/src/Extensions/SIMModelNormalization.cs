/*
 * Extension helpers that compare and normalize numeric item strings, format article numbers as
 * zero-padded four-digit text, build a SQL date condition, read nullable columns from a
 * SqlDataReader by name, and write decimals with a comma separator. The SafeGet readers all go
 * through the name-based IsDBNull below. That method treats an unknown column name as null, so a
 * missing column yields null instead of an exception.
 */
using System;
using System.Data.SqlClient;

namespace KitWindowManager.Extensions
{
    public static class SIMModelNormalization
    {
        /// <summary>
        /// Compares by integer value, so "007" equals "7"; if either side fails to parse, the
        /// result is false even when both strings are identical.
        /// </summary>
        public static bool CompareItemNumber(this string item, string otherItem)
        {
            int itemInt;
            if (!int.TryParse(item, out itemInt))
            {
                return false;
            }

            int otherItemInt;
            if (!int.TryParse(otherItem, out otherItemInt))
            {
                return false;
            }

            var compareResult = itemInt.Equals(otherItemInt);

            return compareResult;
        }

        /// <summary>
        /// Round-trips through int to drop leading zeros, e.g. "0042" gives "42"; input that
        /// int.TryParse rejects gives an empty string.
        /// </summary>
        public static string NormalizeItemNumber(this string item)
        {
            int itemInt;
            if (!int.TryParse(item, out itemInt))
            {
                return string.Empty;
            }

            var numItemInt = itemInt.ToString();
            return numItemInt;
        }

        /// <summary>
        /// Pads to at least four digits, e.g. "42" gives "0042"; non-numeric input reaches
        /// int.Parse as an empty string, which throws FormatException.
        /// </summary>
        public static string ToArticleNumberFormat(this string item)
        {
            var numItem = NormalizeItemNumber(item);

            return $"{int.Parse(numItem):0000}";
        }

        public static string Truncate(this string value, int maxChars)
        {
            return value.Length <= maxChars ? value : value.Substring(0, maxChars);
        }

        /// <summary>
        /// Numbers above 9999 keep all their digits, and negatives keep a leading minus, e.g. -5
        /// gives "-0005".
        /// </summary>
        public static string ToArticleNumberFormat(this int item)
        {
            return $"{item:0000}";
        }

        /// <summary>
        /// The result is the column text followed directly by a subquery, so the caller's text must
        /// end with a comparison operator for valid SQL; CPRMVAL is parsed with SQL Server style
        /// 103, day/month/year.
        /// </summary>
        public static string ToUseCondition(this string dateColumn)
        {
            return $"{dateColumn} (Select Convert(datetime, CPRMVAL, 103) FROM PRM WHERE CPRMPARAM = 'FecUltCx')";
        }

        /// <summary>
        /// Yields null for a DB null or a column name not in the result set; otherwise GetInt32
        /// needs the column to hold an int.
        /// </summary>
        public static int? SafeGetInteger(this SqlDataReader reader, string columnName)
        {
            if (reader.IsDBNull(columnName))
            {
                return null;
            }

            return reader.GetInt32(reader.GetOrdinal(columnName));
        }

        public static decimal? SafeGetDecimal(this SqlDataReader reader, string columnName)
        {
            if (reader.IsDBNull(columnName))
            {
                return null;
            }

            return reader.GetDecimal(reader.GetOrdinal(columnName));
        }

        public static DateTime? SafeGetDatetime(this SqlDataReader reader, string columnName)
        {
            if (reader.IsDBNull(columnName))
            {
                return null;
            }

            return reader.GetDateTime(reader.GetOrdinal(columnName));
        }

        public static string SafeGetString(this SqlDataReader reader, string columnName)
        {
            if (reader.IsDBNull(columnName))
            {
                return null;
            }

            return reader.GetString(reader.GetOrdinal(columnName));
        }

        /// <summary>
        /// A string argument binds here because SqlDataReader's own IsDBNull takes an ordinal. Any
        /// exception, such as GetOrdinal failing on an unknown name, is swallowed and the column is
        /// reported as null.
        /// </summary>
        public static bool IsDBNull(this SqlDataReader reader, string columnName)
        {
            try
            {
                var colOrdinal = reader.GetOrdinal(columnName);

                return reader.IsDBNull(colOrdinal);
            }
            catch (Exception)
            {
            }

            return true;
        }

        public static string ToTextInputSIM(this decimal number)
        {
            try
            {
                // decimal.ToString follows the current culture, so the replace only changes the
                // text where the separator is a dot, e.g. 3.5m gives "3,5".
                return number.ToString().Replace(".", ",");
            }
            catch (Exception ex)
            {
                throw new ArgumentException($"Convirtiendo '{number}' a número.", ex);
            }
        }
    }
}
