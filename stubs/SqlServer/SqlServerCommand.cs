// Stands in for SQL Server: a command that adapts the T-SQL text it is given to SQLite before it runs.
using System;
using System.Data;
using System.Collections.Generic;
using System.Data.Common;
using System.Linq;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace SqlServer
{
    public sealed class SqlServerCommand : DbCommand
    {
        readonly SqliteCommand inner = new SqliteCommand();
        SqlServerConnection connection;
        SqlServerTransaction transaction;
        string commandText = "";

        public override string CommandText
        {
            get { return commandText; }
            set { commandText = value ?? ""; }
        }

        public override int CommandTimeout
        {
            get { return inner.CommandTimeout; }
            set { inner.CommandTimeout = value; }
        }

        /// <summary>
        /// The CommandType value is kept but never read. A StoredProcedure command therefore runs
        /// CommandText as SQL text, unlike SqlCommand, which calls the procedure of that name.
        /// </summary>
        public override CommandType CommandType { get; set; }

        public override bool DesignTimeVisible { get; set; }

        public override UpdateRowSource UpdatedRowSource { get; set; }

        protected override DbConnection DbConnection
        {
            get { return connection; }
            set { connection = (SqlServerConnection)value; }
        }

        protected override DbTransaction DbTransaction
        {
            get { return transaction; }
            set { transaction = (SqlServerTransaction)value; }
        }

        protected override DbParameterCollection DbParameterCollection
        {
            get { return inner.Parameters; }
        }

        protected override DbParameter CreateDbParameter()
        {
            return inner.CreateParameter();
        }

        public override void Cancel()
        {
            inner.Cancel();
        }

        /// <summary>
        /// This stub does nothing here. SqlCommand.Prepare prepares the statement on the server,
        /// and it throws when the connection is not open.
        /// </summary>
        public override void Prepare()
        {
        }

        public override int ExecuteNonQuery()
        {
            return Ready().ExecuteNonQuery();
        }

        public override object ExecuteScalar()
        {
            using (DbDataReader reader = ExecuteDbDataReader(CommandBehavior.Default))
                return reader.Read() ? reader.GetValue(0) : null;
        }

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
        {
            return new SqlServerDataReader(Ready().ExecuteReader(behavior));
        }

        SqliteCommand Ready()
        {
            inner.Connection = connection == null ? null : connection.Inner;
            // With Transaction unset, a command still runs on a connection that has a transaction
            // open. SqlCommand throws InvalidOperationException when its connection has a pending
            // local transaction that the command does not name.
            inner.Transaction = transaction == null || transaction.Inner.Connection == null ? null : transaction.Inner;
            inner.CommandText = NestJoins(Adapt(commandText));
            if (connection != null && connection.State == ConnectionState.Open)
                inner.CommandText = QualifyOnColumns(inner.CommandText, connection.Columns);
            foreach (SqliteParameter p in inner.Parameters)
            {
                if (!string.IsNullOrEmpty(p.ParameterName) && "@:$".IndexOf(p.ParameterName[0]) < 0)
                    p.ParameterName = "@" + p.ParameterName;
                // DateTime values go to SQLite as text in whole seconds, so 10:15:30.750 is stored
                // and compared as 10:15:30. SqlClient sends them as datetime values that keep
                // their milliseconds.
                if (p.Value is DateTime)
                {
                    p.DbType = DbType.String;
                    p.Value = TSqlFunctions.FormatDate((DateTime)p.Value);
                }
            }
            return inner;
        }

        static readonly Regex Dbo = new Regex(@"(\[dbo\]|\bdbo)\s*\.\s*", RegexOptions.IgnoreCase);
        static readonly Regex IsNull = new Regex(@"\bISNULL\s*\(", RegexOptions.IgnoreCase);
        static readonly Regex Convert = new Regex(@"\bCONVERT\s*\(\s*([A-Za-z]+)(\s*\(\s*\w+\s*\))?\s*,", RegexOptions.IgnoreCase);
        static readonly Regex NPrefix = new Regex(@"(^|[^\w])N$", RegexOptions.IgnoreCase);
        static readonly Regex PlusBefore = new Regex(@"\+\s*$");
        static readonly Regex PlusAfter = new Regex(@"^\s*\+");
        static readonly Regex SpacedOperator = new Regex(@"([<>!])\s+([=>])");

        /// <summary>
        /// Rewrites the T-SQL that SQLite cannot parse, outside string literals: the dbo schema
        /// prefix, N'..' literals, ISNULL( (a keyword in SQLite), CONVERT's type argument, a +
        /// beside a string literal (string concatenation), and a comparison written with a space
        /// inside it ("> =", "< >").
        /// </summary>
        internal static string Adapt(string sql)
        {
            var sb = new StringBuilder(sql.Length);
            int i = 0;
            bool afterLiteral = false;
            while (i < sql.Length)
            {
                int quote = sql.IndexOf('\'', i);
                string code = quote < 0 ? sql.Substring(i) : sql.Substring(i, quote - i);
                code = Dbo.Replace(code, "");
                code = IsNull.Replace(code, "IFNULL(");
                code = Convert.Replace(code, "CONVERT('$1',");
                code = SpacedOperator.Replace(code, "$1$2");
                // Only a + next to a string literal becomes ||. A + between two string columns or
                // parameters stays numeric addition in SQLite, where SQL Server concatenates them.
                if (afterLiteral) code = PlusAfter.Replace(code, " ||");
                if (quote >= 0)
                {
                    code = NPrefix.Replace(code, "$1");
                    code = PlusBefore.Replace(code, "|| ");
                }
                sb.Append(code);
                if (quote < 0) break;
                int end = quote + 1;
                while (end < sql.Length)
                {
                    if (sql[end] == '\'')
                    {
                        if (end + 1 < sql.Length && sql[end + 1] == '\'') end += 2;
                        else break;
                    }
                    else end++;
                }
                end = Math.Min(end + 1, sql.Length);
                sb.Append(sql, quote, end - quote);
                i = end;
                afterLiteral = true;
            }
            return sb.ToString();
        }

        static readonly Regex JoinTokens = new Regex(@"'(?:[^']|'')*'|\(|\)|\b(CROSS\s+)?JOIN\b|\bON\b", RegexOptions.IgnoreCase);

        /// <summary>
        /// T-SQL lets a join's ON come after further joins ("A JOIN B JOIN C ON b_c ON a_b"): the joins
        /// in between belong to the right side. SQLite wants that side in brackets:
        /// "A JOIN (B JOIN C ON b_c) ON a_b".
        /// </summary>
        internal static string NestJoins(string sql)
        {
            var inserts = new List<KeyValuePair<int, string>>();
            var frames = new Stack<Stack<int[]>>();
            var open = new Stack<int[]>();
            foreach (Match m in JoinTokens.Matches(sql))
            {
                string t = m.Value.ToUpperInvariant();
                if (t == "(") { frames.Push(open); open = new Stack<int[]>(); }
                else if (t == ")") { if (frames.Count > 0) open = frames.Pop(); }
                else if (t == "JOIN")
                {
                    if (open.Count > 0) open.Peek()[1] = 1;
                    open.Push(new[] { m.Index + m.Length, 0 });
                }
                else if (t == "ON" && open.Count > 0)
                {
                    int[] join = open.Pop();
                    if (join[1] == 0) continue;
                    inserts.Add(new KeyValuePair<int, string>(join[0], " ("));
                    inserts.Add(new KeyValuePair<int, string>(m.Index, ") "));
                }
            }
            var sb = new StringBuilder(sql);
            foreach (var i in inserts.OrderByDescending(i => i.Key)) sb.Insert(i.Key, i.Value);
            return sb.ToString();
        }

        static readonly Regex ScopeTokens = new Regex(@"'(?:[^']|'')*'|\(|\)|;|(?:\b(?:FROM|JOIN)\s+|(?<=\bJOIN\s*\(\s*))\[?([A-Za-z_]\w*)\]?(?:\s+(?:AS\s+)?(?!(?:ON|JOIN|INNER|LEFT|RIGHT|FULL|CROSS|OUTER|WHERE|GROUP|ORDER|HAVING|UNION|WITH)\b)([A-Za-z_]\w*))?|\b(?:SELECT|JOIN|INNER|LEFT|RIGHT|FULL|CROSS|WHERE|GROUP|ORDER|HAVING|UNION|ON)\b", RegexOptions.IgnoreCase);
        static readonly Regex OnColumn = new Regex(@"'(?:[^']|'')*'|(?<![\w.@:$\[])[A-Za-z_]\w*(?![\w.\]]|\s*[.(])");

        sealed class Scope
        {
            public List<string[]> Joined = new List<string[]>(), All = new List<string[]>(), OnJoined;
            public int On = -1;
        }

        /// <summary>
        /// SQL Server looks for an unqualified column of a join's ON among the tables joined up to that
        /// ON; SQLite among all the tables of the query, and calls it ambiguous when another has it too.
        /// Such a column is qualified with the one table (or its alias) joined up to that ON that has it.
        /// Brackets of a join ("A JOIN (B JOIN C ON b_c) ON a_b") hand their tables on; a subquery keeps its own.
        /// </summary>
        internal static string QualifyOnColumns(string sql, Func<string, ICollection<string>> columns)
        {
            var ons = new List<Tuple<int, int, List<string[]>, List<string[]>>>();
            var scopes = new Stack<Scope>();
            var scope = new Scope();
            Action<int> endOn = at =>
            {
                if (scope.On >= 0) ons.Add(Tuple.Create(scope.On, at, scope.OnJoined, scope.All));
                scope.On = -1;
            };
            foreach (Match m in ScopeTokens.Matches(sql))
            {
                string t = m.Value.ToUpperInvariant();
                if (t[0] == '\'') continue;
                if (t == "(") { scopes.Push(scope); scope = new Scope { All = scope.All }; continue; }
                endOn(m.Index);
                if (t == ")")
                {
                    if (scopes.Count == 0) continue;
                    var inner = scope;
                    scope = scopes.Pop();
                    if (inner.All == scope.All) scope.Joined.AddRange(inner.Joined);
                }
                else if (t == "SELECT") { scope.Joined = new List<string[]>(); scope.All = new List<string[]>(); }
                else if (t == "ON") { scope.On = m.Index + m.Length; scope.OnJoined = scope.Joined.ToList(); }
                else if (m.Groups[1].Success)
                {
                    var table = new[] { m.Groups[1].Value, m.Groups[2].Success ? m.Groups[2].Value : m.Groups[1].Value };
                    scope.Joined.Add(table);
                    scope.All.Add(table);
                }
            }
            endOn(sql.Length);
            while (scopes.Count > 0) { scope = scopes.Pop(); endOn(sql.Length); }
            if (ons.Count == 0) return sql;
            var inserts = new SortedDictionary<int, string>();
            foreach (var on in ons.OrderByDescending(o => o.Item1))
                foreach (Match c in OnColumn.Matches(sql.Substring(on.Item1, on.Item2 - on.Item1)))
                {
                    if (c.Value[0] == '\'' || inserts.ContainsKey(on.Item1 + c.Index)) continue;
                    if (on.Item4.Count(tb => columns(tb[0]).Contains(c.Value)) < 2) continue;
                    var owners = on.Item3.Where(tb => columns(tb[0]).Contains(c.Value)).ToList();
                    if (owners.Count == 1) inserts[on.Item1 + c.Index] = owners[0][1] + ".";
                }
            var sb = new StringBuilder(sql);
            foreach (var i in inserts.Reverse()) sb.Insert(i.Key, i.Value);
            return sb.ToString();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) inner.Dispose();
            base.Dispose(disposing);
        }
    }
}
