// Stand-in for SQL Server: the few T-SQL forms the project's queries use that MariaDB (sql_mode=MSSQL)
// does not take as they are, rewritten into MariaDB's own.
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;

namespace TdsServer
{
    public static class SqlTranslator
    {
        const RegexOptions Opt = RegexOptions.IgnoreCase | RegexOptions.Singleline;
        // STUFF((SELECT ',' + X FROM ... ORDER BY Y FOR XML PATH('')),1,1,'') joins X in one string.
        static readonly Regex StuffForXml = new Regex(@"STUFF\(\(\s*SELECT\s+'([^']*)'\s*\+\s*(.+?)\s+FROM\s+(.+?)\s+ORDER\s+BY\s+(.+?)\s+FOR\s+XML\s+PATH\(''\)\s*\)\s*,\s*1\s*,\s*\d+\s*,\s*''\s*\)", Opt);
        static readonly Regex GetDate = new Regex(@"\bGETDATE\s*\(\s*\)", Opt);
        // CONVERT(datetime, X, 103): X is text in the form dd/mm/yyyy.
        static readonly Regex Convert103 = new Regex(@"\bCONVERT\s*\(\s*(?:datetime|date)\s*,\s*([^(),]+?)\s*,\s*103\s*\)", Opt);
        // KitSQL.dbo.ART, [dbo].[ART], KitSQL..ART: MariaDB has databases but no schemas inside them.
        static readonly Regex Dbo = new Regex(@"(?:\[dbo\]|\bdbo)\.", Opt);
        static readonly Regex DoubleDot = new Regex(@"([\w\]])\.\.", Opt);
        static readonly Regex TranCount = new Regex(@"@@TRANCOUNT\b", Opt);
        // SQL Server names the SIM tables' NUMERIC columns "numeric"; MariaDB knows NUMERIC only as DECIMAL.
        static readonly Regex ColumnsDataType = new Regex(@"\bDATA_TYPE\b(?=.*\bFROM\s+INFORMATION_SCHEMA\.COLUMNS\b)", Opt);

        // SQL Server finds a table whatever the case of its name; MariaDB (lower_case_table_names=0) only under its own.
        static readonly Regex TableName = new Regex(@"\b(FROM|JOIN|UPDATE|INTO|TABLE)(\s+)(\w+)\b", Opt);

        /// <summary>The names after FROM, JOIN, UPDATE, INTO and TABLE.</summary>
        public static IEnumerable<string> TableNames(string sql) => TableName.Matches(sql).Select(m => m.Groups[3].Value);

        /// <summary>Each of those names in the case of the table it names in tables (keyed in any case).</summary>
        public static string TableCase(string sql, IDictionary<string, string> tables) =>
            TableName.Replace(sql, m => m.Groups[1].Value + m.Groups[2].Value + (tables.TryGetValue(m.Groups[3].Value, out var t) ? t : m.Groups[3].Value));

        public static string Translate(string sql, int tranCount)
        {
            sql = StuffForXml.Replace(sql, "(SELECT GROUP_CONCAT($2 ORDER BY $4 SEPARATOR '$1') FROM $3)");
            sql = GetDate.Replace(sql, "NOW()");
            sql = Convert103.Replace(sql, "STR_TO_DATE($1, '%d/%m/%Y')");
            sql = ColumnsDataType.Replace(sql, "REPLACE(DATA_TYPE, 'decimal', 'numeric') AS DATA_TYPE");
            sql = Dbo.Replace(sql, "");
            sql = DoubleDot.Replace(sql, "$1.");
            return TranCount.Replace(sql, tranCount.ToString());
        }

        /// <summary>A table or procedure name as MariaDB knows it: no schema, no brackets.</summary>
        public static string ObjectName(string name)
        {
            name = Translate(name.Trim(), 0);
            int dot = name.LastIndexOf('.');
            return (dot >= 0 ? name.Substring(dot + 1) : name).Trim('[', ']', '"', '`');
        }
    }
}
