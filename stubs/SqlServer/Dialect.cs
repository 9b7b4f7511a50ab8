// Part of the SQL Server stand-in: runs T-SQL statements on SQLite. Only the T-SQL that
// MSDSManagement's statements and its schema script use is rewritten: string concatenation with
// +, DATEADD(d, n, x), { fn NOW() } and { fn CURDATE() }, SCOPE_IDENTITY() and IDENTITY columns.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn
{
    enum ColumnKind { Int, NVarChar, SmallDateTime, DateTime }

    sealed class Column
    {
        public string Name;
        public ColumnKind Kind;
        public int MaxChars;
    }

    sealed class StatementResult
    {
        public List<Column> Columns;       // null when the statement returns no rows
        public List<object[]> Rows = new List<object[]>();
        public int Count = -1;              // rows read or changed; -1 when there is no count
        public ushort Command;              // the TDS CurCmd of the DONE token
        public string Error;
    }

    static class Dialect
    {
        const ushort CmdSelect = 0xC1, CmdInsert = 0xC3, CmdDelete = 0xC4, CmdUpdate = 0xC5;

        static readonly Regex Tokens = new Regex(
            @"(?<s>'(?:[^']|'')*')|(?<q>\[[^\]]*\]|""[^""]*"")|(?<c>--[^\n]*|/\*.*?\*/)|(?<p>@\w+)|(?<w>\w+)|(?<ws>\s+)|(?<x>.)",
            RegexOptions.Singleline);

        public static List<StatementResult> ExecuteBatch(SqliteConnection db, string batch, IDictionary<string, object> parameters)
        {
            var results = new List<StatementResult>();
            foreach (string statement in Split(batch))
            {
                StatementResult result = Execute(db, statement, parameters);
                results.Add(result);
                if (result.Error != null)
                {
                    // Stops at the first failing statement. SQL Server ends only the failing
                    // statement for many run-time errors, such as a constraint violation, and goes
                    // on with the rest of the batch.
                    break;
                }
            }
            return results;
        }

        // Splits a batch at semicolons that stand outside strings, names and comments.
        static IEnumerable<string> Split(string batch)
        {
            var current = new StringBuilder();
            foreach (Match token in Tokens.Matches(batch))
            {
                if (token.Value == ";")
                {
                    if (current.ToString().Trim().Length > 0) yield return current.ToString();
                    current.Clear();
                }
                else if (!token.Groups["c"].Success)
                {
                    current.Append(token.Value);
                }
            }
            if (current.ToString().Trim().Length > 0) yield return current.ToString();
        }

        static StatementResult Execute(SqliteConnection db, string statement, IDictionary<string, object> parameters)
        {
            var result = new StatementResult();
            try
            {
                using (SqliteCommand command = db.CreateCommand())
                {
                    command.CommandText = Rewrite(statement, parameters);
                    if (parameters != null)
                    {
                        foreach (KeyValuePair<string, object> p in parameters)
                        {
                            command.Parameters.AddWithValue(p.Key, ToSqlite(p.Value));
                        }
                    }
                    using (SqliteDataReader reader = command.ExecuteReader())
                    {
                        if (reader.FieldCount > 0)
                        {
                            result.Columns = new List<Column>();
                            for (int i = 0; i < reader.FieldCount; i++)
                            {
                                result.Columns.Add(ColumnOf(reader.GetName(i), reader.GetDataTypeName(i)));
                            }
                            while (reader.Read())
                            {
                                var row = new object[reader.FieldCount];
                                for (int i = 0; i < row.Length; i++)
                                {
                                    row[i] = reader.IsDBNull(i) ? null : FromSqlite(reader.GetValue(i), result.Columns[i].Kind);
                                }
                                result.Rows.Add(row);
                            }
                            result.Count = result.Rows.Count;
                            result.Command = CmdSelect;
                        }
                        else
                        {
                            string verb = statement.TrimStart().Split(null, 2)[0].ToUpperInvariant();
                            result.Command = verb == "INSERT" ? CmdInsert : verb == "UPDATE" ? CmdUpdate : verb == "DELETE" ? CmdDelete : (ushort)0;
                            result.Count = result.Command == 0 ? -1 : reader.RecordsAffected;
                        }
                    }
                }
            }
            catch (Exception e) when (e is SqliteException || e is InvalidOperationException || e is FormatException)
            {
                result.Error = e.Message;
            }
            return result;
        }

        // A column takes its T-SQL type from the table's declared column type.
        static Column ColumnOf(string name, string declared)
        {
            string type = (declared ?? "").ToLowerInvariant();
            // Every declared type that does not contain int, date or time, such as bit, float or
            // decimal, is reported as nvarchar here, whereas SQL Server reports each column's own
            // type.
            var column = new Column { Name = name, Kind = ColumnKind.NVarChar, MaxChars = 4000 };
            if (type.Contains("int"))
            {
                column.Kind = ColumnKind.Int;
            }
            else if (type.Contains("date") || type.Contains("time"))
            {
                column.Kind = type.Contains("smalldatetime") ? ColumnKind.SmallDateTime : ColumnKind.DateTime;
            }
            else
            {
                Match size = Regex.Match(type, @"\((\d+)\)");
                if (size.Success) column.MaxChars = int.Parse(size.Groups[1].Value);
            }
            return column;
        }

        static object ToSqlite(object value)
        {
            if (value == null) return DBNull.Value;
            // Time parameters are stored to the whole second, while SQL Server's datetime keeps
            // fractions of a second.
            if (value is DateTime date) return date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            return value;
        }

        static object FromSqlite(object value, ColumnKind kind)
        {
            switch (kind)
            {
                case ColumnKind.Int: return Convert.ToInt32(value, CultureInfo.InvariantCulture);
                case ColumnKind.NVarChar: return Convert.ToString(value, CultureInfo.InvariantCulture);
                default: return DateTime.Parse(Convert.ToString(value, CultureInfo.InvariantCulture), CultureInfo.InvariantCulture);
            }
        }

        static string Rewrite(string statement, IDictionary<string, object> parameters)
        {
            // Here { fn NOW() } gives whole seconds, since SQLite's datetime() has no fractions,
            // whereas SQL Server returns milliseconds.
            string sql = Regex.Replace(statement, @"\{\s*fn\s+NOW\s*\(\s*\)\s*\}", "datetime('now','localtime')", RegexOptions.IgnoreCase);
            sql = Regex.Replace(sql, @"\{\s*fn\s+CURDATE\s*\(\s*\)\s*\}", "date('now','localtime')", RegexOptions.IgnoreCase);
            sql = Regex.Replace(sql, @"\bSCOPE_IDENTITY\s*\(\s*\)", "last_insert_rowid()", RegexOptions.IgnoreCase);
            sql = Regex.Replace(sql, @"\bint\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)", "INTEGER", RegexOptions.IgnoreCase);
            sql = RewriteDateAdd(sql);
            return RewriteConcatenation(sql, parameters);
        }

        // DATEADD(d, n, x) becomes datetime(x, 'n days'); the innermost call is rewritten first.
        static string RewriteDateAdd(string sql)
        {
            Match call;
            while ((call = Regex.Match(sql, @"\bDATEADD\s*\(", RegexOptions.IgnoreCase | RegexOptions.RightToLeft)).Success)
            {
                var args = new List<string>();
                int depth = 0, start = call.Index + call.Length, i = start;
                for (; i < sql.Length && depth >= 0; i++)
                {
                    char c = sql[i];
                    if (c == '(') depth++;
                    else if (c == ')') depth--;
                    if ((c == ',' && depth == 0) || depth < 0)
                    {
                        args.Add(sql.Substring(start, i - start).Trim());
                        start = i + 1;
                    }
                }
                // Only the d, dd and day dateparts are taken. SQL Server's DATEADD also accepts
                // others, such as month, year, hour or minute.
                if (args.Count != 3 || !Regex.IsMatch(args[0], "^(d|dd|day)$", RegexOptions.IgnoreCase))
                {
                    throw new FormatException("DATEADD is only rewritten for days: " + sql);
                }
                sql = sql.Substring(0, call.Index) + "datetime(" + args[2] + ", (" + args[1] + ") || ' days')" + sql.Substring(i);
            }
            return sql;
        }

        // + between strings becomes ||: a + next to a string literal or a string parameter.
        static string RewriteConcatenation(string sql, IDictionary<string, object> parameters)
        {
            var tokens = new List<Match>();
            foreach (Match m in Tokens.Matches(sql)) tokens.Add(m);
            var text = new StringBuilder();
            for (int i = 0; i < tokens.Count; i++)
            {
                // A + is read as concatenation only beside a quoted literal or a string parameter.
                // A + between two text columns or expressions stays arithmetic in SQLite, whereas
                // SQL Server concatenates any two string operands.
                if (tokens[i].Value == "+" && (IsString(Neighbour(tokens, i, -1), parameters) || IsString(Neighbour(tokens, i, 1), parameters)))
                {
                    text.Append("||");
                }
                else
                {
                    text.Append(tokens[i].Value);
                }
            }
            return text.ToString();
        }

        static Match Neighbour(List<Match> tokens, int i, int step)
        {
            for (i += step; i >= 0 && i < tokens.Count; i += step)
            {
                if (!tokens[i].Groups["ws"].Success) return tokens[i];
            }
            return null;
        }

        static bool IsString(Match token, IDictionary<string, object> parameters)
        {
            if (token == null) return false;
            if (token.Groups["s"].Success) return true;
            return token.Groups["p"].Success && parameters != null
                && parameters.TryGetValue(token.Value, out object value) && value is string;
        }
    }
}
