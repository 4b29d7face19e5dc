// Stands in for SQL Server: a connection on the SQLite file that "Database=<Name>" names.
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using Mono.Data.Sqlite;

namespace SqlServer
{
    public sealed class SqlServerConnection : DbConnection
    {
        internal SqliteConnection Inner;
        string connectionString = "";
        string file;
        static readonly ConcurrentDictionary<string, HashSet<string>> TableColumns = new ConcurrentDictionary<string, HashSet<string>>();

        public override string ConnectionString
        {
            get { return connectionString; }
            set { connectionString = value ?? ""; }
        }

        public override string Database
        {
            get
            {
                var builder = new DbConnectionStringBuilder { ConnectionString = connectionString };
                object name;
                // Only the Database key is read here, so a connection string that uses Initial
                // Catalog gives an empty name. SqlConnection.Database gives that catalog.
                return builder.TryGetValue("Database", out name) ? name.ToString() : "";
            }
        }

        public override string DataSource
        {
            get { return Inner == null ? "" : Inner.DataSource; }
        }

        public override string ServerVersion
        {
            get { return Inner == null ? "" : Inner.ServerVersion; }
        }

        public override ConnectionState State
        {
            get { return Inner == null ? ConnectionState.Closed : Inner.State; }
        }

        public override void Open()
        {
            if (State == ConnectionState.Open) return;
            file = SqlServerFactory.EnsureDatabase(connectionString);
            Inner = new SqliteConnection("Data Source=" + file + ";Version=3;Default Timeout=30");
            Inner.Open();
        }

        /// <summary>The columns of a table of the database (none for a name that is no table), kept per database file.</summary>
        internal ICollection<string> Columns(string table)
        {
            string key = file + "|" + table.ToLowerInvariant();
            HashSet<string> names;
            if (TableColumns.TryGetValue(key, out names)) return names;
            names = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            using (var cmd = new SqliteCommand("PRAGMA table_info([" + table + "])", Inner))
            using (var reader = cmd.ExecuteReader())
                while (reader.Read()) names.Add(reader.GetString(1));
            if (names.Count > 0) TableColumns[key] = names;
            return names;
        }

        public override void Close()
        {
            if (Inner != null) Inner.Close();
        }

        public override void ChangeDatabase(string databaseName)
        {
            // This stub always throws NotSupportedException, whereas SqlConnection.ChangeDatabase
            // switches to the named database.
            throw new NotSupportedException();
        }

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            // SQLite knows two levels: Serializable takes the write lock at once, the rest defer it.
            var level = isolationLevel == IsolationLevel.Serializable ? IsolationLevel.Serializable : IsolationLevel.ReadCommitted;
            return new SqlServerTransaction(this, Inner.BeginTransaction(level));
        }

        protected override DbCommand CreateDbCommand()
        {
            return new SqlServerCommand { Connection = this };
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && Inner != null) Inner.Dispose();
            base.Dispose(disposing);
        }
    }

    public sealed class SqlServerTransaction : DbTransaction
    {
        readonly SqlServerConnection connection;
        internal readonly SqliteTransaction Inner;

        internal SqlServerTransaction(SqlServerConnection connection, SqliteTransaction inner)
        {
            this.connection = connection;
            Inner = inner;
        }

        protected override DbConnection DbConnection
        {
            get { return connection; }
        }

        public override IsolationLevel IsolationLevel
        {
            get { return Inner.IsolationLevel; }
        }

        public override void Commit()
        {
            Inner.Commit();
        }

        public override void Rollback()
        {
            Inner.Rollback();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Inner.Dispose();
            base.Dispose(disposing);
        }
    }
}
