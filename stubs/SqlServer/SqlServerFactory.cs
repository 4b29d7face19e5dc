// Stands in for SQL Server: a DbProviderFactory (invariant "SqlServer.SQLite") that opens SQLite
// database files through Mono.Data.Sqlite, one file per "Database=<Name>" connection string.
using System;
using System.Configuration;
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace SqlServer
{
    /// <summary>
    /// Only connection, command, parameter and data adapter are overridden. CreateCommandBuilder
    /// and CreateConnectionStringBuilder therefore return null from the base class, unlike
    /// SqlClientFactory.
    /// </summary>
    public sealed class SqlServerFactory : DbProviderFactory
    {
        public static readonly SqlServerFactory Instance = new SqlServerFactory();

        static readonly object CreateLock = new object();
        static string dataFolder;

        static SqlServerFactory()
        {
            TSqlFunctions.Register();
        }

        /// <summary>Folder of the database files: appSettings "DataFolder" beside the program, unless set.</summary>
        public static string DataFolder
        {
            get
            {
                if (dataFolder != null) return dataFolder;
                string folder = ConfigurationManager.AppSettings["DataFolder"];
                if (string.IsNullOrEmpty(folder)) folder = "data";
                return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, folder);
            }
            set { dataFolder = value; }
        }

        /// <summary>
        /// Returns the file of the database that the connection string names, creating it first from
        /// db/&lt;Name&gt;.sql and db/&lt;Name&gt;.seed.sql (beside the program) when it does not exist.
        /// </summary>
        public static string EnsureDatabase(string connectionString)
        {
            var builder = new DbConnectionStringBuilder { ConnectionString = connectionString };
            object name;
            if (!builder.TryGetValue("Database", out name) && !builder.TryGetValue("Initial Catalog", out name))
                throw new ArgumentException("The connection string names no database: " + connectionString);
            string file = Path.Combine(DataFolder, name + ".db");
            lock (CreateLock)
            {
                // A database with no file is created here, from whichever of its scripts exist, or
                // empty when neither does. SqlConnection.Open fails for a database that does not
                // exist.
                if (File.Exists(file)) return file;
                Directory.CreateDirectory(DataFolder);
                string schemaFolder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db");
                string temp = file + ".new";
                if (File.Exists(temp)) File.Delete(temp);
                using (var cn = new SqliteConnection("Data Source=" + temp + ";Version=3"))
                {
                    cn.Open();
                    foreach (string script in new[] { name + ".sql", name + ".seed.sql" })
                    {
                        string path = Path.Combine(schemaFolder, script);
                        if (!File.Exists(path)) continue;
                        using (var tx = cn.BeginTransaction())
                        using (var cmd = cn.CreateCommand())
                        {
                            cmd.Transaction = tx;
                            cmd.CommandText = File.ReadAllText(path);
                            cmd.ExecuteNonQuery();
                            tx.Commit();
                        }
                    }
                }
                File.Move(temp, file);
                return file;
            }
        }

        public override DbConnection CreateConnection()
        {
            return new SqlServerConnection();
        }

        public override DbCommand CreateCommand()
        {
            return new SqlServerCommand();
        }

        public override DbParameter CreateParameter()
        {
            return new SqliteParameter();
        }

        public override DbDataAdapter CreateDataAdapter()
        {
            return new SqlServerDataAdapter();
        }
    }

    public sealed class SqlServerDataAdapter : DbDataAdapter
    {
    }
}
