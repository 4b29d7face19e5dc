// Stands in for ServiceStack.OrmLite's OrmLiteConnectionFactory and the SQL Server dialect: connections are opened
// through DbProviderFactories with the provider of the matching <connectionStrings> entry.
using System;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.Linq;

namespace ServiceStack.OrmLite
{
    public interface IOrmLiteDialectProvider
    {
        string GetQuotedName(string name);
        string GetColumnTypeDefinition(Type fieldType);
        string LastInsertIdSql { get; }
    }

    public class SqlServerOrmLiteDialectProvider : IOrmLiteDialectProvider
    {
        public string GetQuotedName(string name) => "[" + name + "]";

        public string GetColumnTypeDefinition(Type fieldType)
        {
            var t = Nullable.GetUnderlyingType(fieldType) ?? fieldType;
            if (t == typeof(string)) return "VARCHAR(8000)";
            if (t == typeof(byte[])) return "VARBINARY(8000)";
            if (t == typeof(bool)) return "BIT";
            if (t == typeof(int) || t == typeof(short) || t == typeof(byte)) return "INTEGER";
            if (t == typeof(long)) return "BIGINT";
            if (t == typeof(decimal)) return "DECIMAL(38,6)";
            if (t == typeof(double) || t == typeof(float)) return "FLOAT";
            if (t == typeof(DateTime)) return "DATETIME";
            return "VARCHAR(8000)";
        }

        // The database behind the stand-in provider is SQLite.
        public string LastInsertIdSql => "SELECT last_insert_rowid()";
    }

    public static class SqlServerDialect
    {
        public static IOrmLiteDialectProvider Provider = new SqlServerOrmLiteDialectProvider();
    }

    public static class OrmLiteConfig
    {
        public static IOrmLiteDialectProvider DialectProvider { get; set; } = SqlServerDialect.Provider;
    }

    public class OrmLiteConnectionFactory
    {
        private readonly string connectionString;
        private readonly string providerName;

        public OrmLiteConnectionFactory(string connectionString, IOrmLiteDialectProvider dialectProvider)
        {
            this.connectionString = connectionString;
            OrmLiteConfig.DialectProvider = dialectProvider;
            // The provider is found by matching the whole connection string against the configured
            // entries, with the fixed name as the fallback when nothing matches or the entry has
            // no provider; OrmLite opens connections through the dialect provider passed in
            // instead.
            var entry = ConfigurationManager.ConnectionStrings.Cast<ConnectionStringSettings>()
                .FirstOrDefault(c => c.ConnectionString == connectionString);
            providerName = string.IsNullOrEmpty(entry?.ProviderName) ? "SqlServer.SQLite" : entry.ProviderName;
        }

        public IDbConnection OpenDbConnection()
        {
            var cn = DbProviderFactories.GetFactory(providerName).CreateConnection();
            cn.ConnectionString = connectionString;
            cn.Open();
            return cn;
        }
    }
}
