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
            inner.Transaction = transaction == null || transaction.Inner.Connection == null ? null : transaction.Inner;
            inner.CommandText = NestJoins(Adapt(commandText));
            foreach (SqliteParameter p in inner.Parameters)
            {
                if (!string.IsNullOrEmpty(p.ParameterName) && "@:$".IndexOf(p.ParameterName[0]) < 0)
                    p.ParameterName = "@" + p.ParameterName;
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

        protected override void Dispose(bool disposing)
        {
            if (disposing) inner.Dispose();
            base.Dispose(disposing);
        }
    }
}
