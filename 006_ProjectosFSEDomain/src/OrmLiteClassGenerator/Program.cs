/*
 * Generates one OrmLite class file per base table of a SQL Server database. Main opens the given
 * connection string and lists the tables, then reads each table's columns with their identity and
 * primary key flags. It turns them into C# source text and writes that text to a fixed Models
 * folder. Type mapping and name tidying happen per column while the text is built. An existing
 * file with the same name is overwritten.
 */
using System;
using System.IO;
using System.Data.SqlClient;
using System.Collections.Generic;

namespace ProjectosFSE.Domain.OrmLiteClassGenerator
{
    public class Program
    {
        public static void Main(string cnn)
        {
            // The folder path is fixed and not taken from the argument; it is created when missing
            // so that WriteAllText does not fail.
            string folder = Path.Combine("C:\\Code\\galnevex.FSE\\ProjectosFSE.Domain\\", "Models");
            if (!Directory.Exists(folder))
                Directory.CreateDirectory(folder);

            using (SqlConnection conn = new SqlConnection(cnn))
            {
                conn.Open();

                var tables = GetTables(conn);

                foreach (var table in tables)
                {
                    var columns = GetColumns(conn, table);
                    string classCode = GenerateOrmLiteClass(table, columns);

                    string filePath = Path.Combine(folder, table + ".cs");
                    File.WriteAllText(filePath, classCode);
                }
            }
        }

        private static List<string> GetTables(SqlConnection conn)
        {
            List<string> tables = new List<string>();

            // Only base tables are listed, so views are skipped; the schema is not read, so only
            // the bare table name is kept.
            string sql = "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE='BASE TABLE'";
            using (SqlCommand cmd = new SqlCommand(sql, conn))
            using (SqlDataReader reader = cmd.ExecuteReader())
            {
                while (reader.Read())
                {
                    tables.Add(reader.GetString(0));
                }
            }

            return tables;
        }

        private static List<Column> GetColumns(SqlConnection conn, string table)
        {
            List<Column> cols = new List<Column>();

            // Each column row carries COLUMNPROPERTY's IsIdentity flag and a primary key flag from
            // the left joins to the table's primary key index. ISNULL turns the missing match of a
            // non-key column into 0. ORDER BY ORDINAL_POSITION makes the generated properties
            // follow the table's column order.
            string sql = @"
                SELECT 
                    c.COLUMN_NAME, 
                    c.DATA_TYPE,
                    c.IS_NULLABLE,
                    COLUMNPROPERTY(OBJECT_ID(c.TABLE_SCHEMA + '.' + c.TABLE_NAME), c.COLUMN_NAME, 'IsIdentity') AS IsIdentity,
                    ISNULL(pk.is_primary_key, 0) AS IsPrimaryKey
                FROM INFORMATION_SCHEMA.COLUMNS c
                LEFT JOIN sys.index_columns ic 
                    ON ic.object_id = OBJECT_ID(c.TABLE_SCHEMA + '.' + c.TABLE_NAME) 
                    AND ic.column_id = COLUMNPROPERTY(OBJECT_ID(c.TABLE_SCHEMA + '.' + c.TABLE_NAME), c.COLUMN_NAME, 'ColumnID')
                    AND ic.index_id IN (SELECT i.index_id FROM sys.indexes i WHERE i.object_id = ic.object_id AND i.is_primary_key = 1)
                LEFT JOIN sys.indexes pk 
                    ON ic.object_id = pk.object_id AND ic.index_id = pk.index_id AND pk.is_primary_key = 1
                WHERE c.TABLE_NAME = @Table
                ORDER BY c.ORDINAL_POSITION";

            using (SqlCommand cmd = new SqlCommand(sql, conn))
            {
                cmd.Parameters.AddWithValue("@Table", table);
                using (SqlDataReader r = cmd.ExecuteReader())
                {
                    while (r.Read())
                    {
                        Column col = new Column();
                        col.Name = r["COLUMN_NAME"].ToString();
                        col.SqlType = r["DATA_TYPE"].ToString();
                        // INFORMATION_SCHEMA reports IS_NULLABLE as the text YES or NO.
                        col.IsNullable = r["IS_NULLABLE"].ToString() == "YES";
                        col.IsIdentity = Convert.ToInt32(r["IsIdentity"]) == 1;
                        col.IsPrimaryKey = Convert.ToInt32(r["IsPrimaryKey"]) == 1;
                        cols.Add(col);
                    }
                }
            }

            return cols;
        }

        private static string GenerateOrmLiteClass(string tableName, List<Column> columns)
        {
            List<string> output = new List<string>();

            output.Add("using System;");
            output.Add("using ServiceStack.DataAnnotations;");
            output.Add("");
            // The emitted class has no namespace; the table name goes into [Alias] and, once
            // tidied, becomes the class name.
            output.Add("[Alias(\"" + tableName + "\")]");
            output.Add("public class " + NormalizeClassName(tableName));
            output.Add("{");

            // Example: an int identity primary key column named id yields [PrimaryKey],
            // [AutoIncrement] and public int Id. A nullable bit column named ativo yields
            // Alias("ativo") and public bool? Ativo.
            foreach (var col in columns)
            {
                // OrmLite attributes
                if (col.IsPrimaryKey)
                    output.Add("    [PrimaryKey]");

                if (col.IsIdentity)
                    output.Add("    [AutoIncrement]");

                // Key columns get no [Alias], so their property name is just the column name with
                // its first letter uppercased.
                if (!col.IsPrimaryKey)
                    output.Add("    [Alias(\"" + col.Name + "\")]");

                string csType = MapSqlToCSharp(col.SqlType, col.IsNullable);
                string propertyName = NormalizePropertyName(col.Name);

                output.Add("    public " + csType + " " + propertyName + " { get; set; }");
                output.Add("");
            }

            output.Add("}");

            return string.Join(Environment.NewLine, output);
        }

        private static string MapSqlToCSharp(string sqlType, bool isNullable)
        {
            // Lowercasing makes the match case-insensitive; any SQL type not listed, such as
            // nvarchar, xml or time, falls through to string.
            sqlType = sqlType.ToLower();
            string type;

            if (sqlType == "int") type = "int";
            else if (sqlType == "bigint") type = "long";
            else if (sqlType == "smallint") type = "short";
            else if (sqlType == "tinyint") type = "byte";
            else if (sqlType == "bit") type = "bool";
            else if (sqlType == "decimal" || sqlType == "numeric" || sqlType == "money" || sqlType == "smallmoney")
                type = "decimal";
            else if (sqlType == "float") type = "double";
            else if (sqlType == "real") type = "float";
            else if (sqlType == "date" || sqlType == "datetime" || sqlType == "smalldatetime" || sqlType == "datetime2")
                type = "DateTime";
            else if (sqlType == "uniqueidentifier") type = "Guid";
            else if (sqlType == "binary" || sqlType == "varbinary" || sqlType == "image")
                type = "byte[]";
            else
                type = "string";

            // string and byte[] are reference types that can already hold null, so only value
            // types get a ?; a nullable datetime column becomes DateTime?.
            if (isNullable && type != "string" && type != "byte[]")
                type = type + "?";

            return type;
        }

        private static string NormalizeClassName(string name)
        {
            // Only spaces and hyphens become underscores: Tipo Doc-X turns into Tipo_Doc_X, and
            // other characters pass through unchanged.
            return name.Replace(" ", "_").Replace("-", "_");
        }

        private static string NormalizePropertyName(string name)
        {
            // Null or empty names are returned as they are, since name[0] would throw on them.
            if (string.IsNullOrEmpty(name))
                return name;

            return Char.ToUpper(name[0]) + name.Substring(1);
        }
    }

    /// <summary>
    /// Holds one column's metadata as read by GetColumns and used by GenerateOrmLiteClass.
    /// </summary>
    class Column
    {
        public string Name { get; set; }
        public string SqlType { get; set; }
        public bool IsNullable { get; set; }
        public bool IsIdentity { get; set; }
        public bool IsPrimaryKey { get; set; }
    }
}
