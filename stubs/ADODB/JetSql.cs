// Stand-in for the Access (Jet/ACE) SQL dialect that ADODB passed to the Access engine: the program's SQL text
// stays as written and is rewritten here, just before SQLite runs it. Only the Jet pieces the program's SQL
// really uses are translated (outside '...' string literals and [...] names; SQLite itself accepts [...] names):
//   DELETE * FROM t            -> DELETE FROM t
//   UPDATE t SET t.[c] = ...   -> UPDATE t SET [c] = ...   (SQLite refuses table-qualified names in UPDATE)
//   True / False               -> -1 / 0                   (Access stores Yes/No as -1 / 0)
//   LEN(x)                     -> LENGTH(x)
// Values bound to ? parameters or written through a Recordset are stored as Access stores them:
// Boolean -> -1 / 0, Decimal and Single -> Double.
using System;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;

namespace ADODB
{
    internal static class JetSql
    {
        private const RegexOptions Opt = RegexOptions.IgnoreCase | RegexOptions.CultureInvariant;
        private static readonly Regex DeleteStar = new Regex(@"^(\s*DELETE)\s+\*\s+(?=FROM\b)", Opt);
        private static readonly Regex UpdateTable = new Regex(@"^\s*UPDATE\s+(\[[^\]]+\]|\w+)", Opt);
        private static readonly Regex Booleans = new Regex(@"\b(True|False)\b", Opt);
        private static readonly Regex Len = new Regex(@"\bLEN(?=\s*\()", Opt);
        private static readonly Regex Select = new Regex(@"^\s*SELECT\b", Opt);
        private static readonly Regex OneTable = new Regex(@"^\s*SELECT\s+.+?\s+FROM\s+(\[[^\]]+\]|\w+)\s*(?:$|WHERE\b|ORDER\b)", Opt | RegexOptions.Singleline);

        public static string Translate(string sql)
        {
            sql = DeleteStar.Replace(sql ?? "", "$1 ");
            Regex qualifier = null;
            Match update = UpdateTable.Match(sql);
            if (update.Success)
            {
                string table = Regex.Escape(update.Groups[1].Value.Trim('[', ']'));
                qualifier = new Regex(@"\b" + table + @"\s*\.\s*(?=[\[\w]|$)", Opt);
            }
            var result = new StringBuilder(sql.Length);
            int i = 0;
            while (i < sql.Length)
            {
                if (sql[i] == '\'' || sql[i] == '[')
                {
                    int end = EndOfQuoted(sql, i);
                    result.Append(sql, i, end - i);
                    i = end;
                    continue;
                }
                int j = i;
                while (j < sql.Length && sql[j] != '\'' && sql[j] != '[') j++;
                string code = sql.Substring(i, j - i);
                code = Booleans.Replace(code, m => string.Equals(m.Value, "True", StringComparison.OrdinalIgnoreCase) ? "-1" : "0");
                code = Len.Replace(code, "LENGTH");
                if (qualifier != null) code = qualifier.Replace(code, "");
                result.Append(code);
                i = j;
            }
            return result.ToString();
        }

        private static int EndOfQuoted(string sql, int start)
        {
            char close = sql[start] == '[' ? ']' : '\'';
            int i = start + 1;
            while (i < sql.Length)
            {
                if (sql[i] == close)
                {
                    if (close == '\'' && i + 1 < sql.Length && sql[i + 1] == '\'') { i += 2; continue; }
                    return i + 1;
                }
                i++;
            }
            return sql.Length;
        }

        public static bool IsSelect(string sql)
        {
            return Select.IsMatch(sql ?? "");
        }

        // The table (or view) of a "SELECT ... FROM t [WHERE ...] [ORDER BY ...]", the target of AddNew/Update.
        public static string SingleTable(string sql)
        {
            Match m = OneTable.Match(sql ?? "");
            return m.Success ? m.Groups[1].Value.Trim('[', ']') : null;
        }

        // A value as it goes to SQLite.
        public static object ToDb(object v)
        {
            if (v == null || v is DBNull || v is System.Reflection.Missing) return DBNull.Value;
            if (v is bool) return (bool)v ? -1L : 0L;
            if (v is decimal) return (double)(decimal)v;
            if (v is float) return (double)(float)v;
            return v;
        }

        // A value as it comes from SQLite: Access has no 64-bit integers, its Long is Int32.
        public static object FromDb(object v)
        {
            if (v is long)
            {
                long l = (long)v;
                if (l >= int.MinValue && l <= int.MaxValue) return (int)l;
            }
            return v;
        }

        // A value written to a field, converted to the field's column type as Access does on assignment (Null in Yes/No is No).
        public static object ForColumn(string declaredType, object v)
        {
            string t = (declaredType ?? "").ToUpperInvariant();
            bool empty = v == null || v is System.Reflection.Missing || v is DBNull;
            if (t == "YESNO" || t.Contains("BOOL") || t == "BIT" || t == "LOGICAL") return !empty && ToBoolean(v);
            if (empty) return DBNull.Value;
            if (t.Contains("CHAR") || t.Contains("TEXT") || t.Contains("CLOB")) return v is string ? v : Convert.ToString(v, CultureInfo.CurrentCulture);
            // An empty text written to a number column stores Null.
            if (v is string && ((string)v).Trim().Length == 0) return DBNull.Value;
            if (t == "SMALLINT") return Convert.ToInt16(v, CultureInfo.CurrentCulture);
            if (t.Contains("INT")) return Convert.ToInt32(v, CultureInfo.CurrentCulture);
            if (t.Contains("REAL") || t.Contains("DOUB") || t.Contains("FLOA")) return Convert.ToDouble(v, CultureInfo.CurrentCulture);
            return v;
        }

        private static bool ToBoolean(object v)
        {
            string s = v as string;
            if (s == null) return Convert.ToDouble(v, CultureInfo.InvariantCulture) != 0;
            bool b;
            if (bool.TryParse(s.Trim(), out b)) return b;
            return double.Parse(s, CultureInfo.CurrentCulture) != 0;
        }
    }
}
