// Stands in for SQL Server's catalog, as the OrmLite class generator reads it: INFORMATION_SCHEMA.TABLES
// and COLUMNS, sys.objects, sys.columns, sys.indexes and sys.index_columns, OBJECT_ID and COLUMNPROPERTY.
// The views are tables of two in-memory databases attached to the connection, filled again from the
// SQLite file's own catalog before each statement; the functions become subqueries on them.
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Text.RegularExpressions;
using SqlServer;

namespace SqlServerTds
{
    static class Catalog
    {
        const string Views = @"
ATTACH DATABASE ':memory:' AS INFORMATION_SCHEMA;
ATTACH DATABASE ':memory:' AS sys;
CREATE TABLE INFORMATION_SCHEMA.TABLES (TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME COLLATE NOCASE, TABLE_TYPE);
CREATE TABLE INFORMATION_SCHEMA.COLUMNS (TABLE_CATALOG, TABLE_SCHEMA COLLATE NOCASE, TABLE_NAME COLLATE NOCASE, COLUMN_NAME COLLATE NOCASE, ORDINAL_POSITION INT, DATA_TYPE, IS_NULLABLE);
CREATE TABLE sys.objects (object_id INT, name COLLATE NOCASE, type);
CREATE TABLE sys.columns (object_id INT, name COLLATE NOCASE, column_id INT, is_identity INT);
CREATE TABLE sys.indexes (object_id INT, name, index_id INT, is_primary_key INT);
CREATE TABLE sys.index_columns (object_id INT, index_id INT, column_id INT);";

        // Tables and views in schema dbo; a key is the primary key index (id 1), the file's own indexes follow.
        // A column's type is its declared type without its size, as SQL Server spells it; an identity column is
        // an AUTOINCREMENT key.
        const string Fill = @"
DELETE FROM INFORMATION_SCHEMA.TABLES; DELETE FROM INFORMATION_SCHEMA.COLUMNS; DELETE FROM sys.objects;
DELETE FROM sys.columns; DELETE FROM sys.indexes; DELETE FROM sys.index_columns;
INSERT INTO sys.objects SELECT rowid, name, CASE type WHEN 'table' THEN 'U' ELSE 'V' END FROM main.sqlite_master WHERE type IN ('table', 'view') AND substr(name, 1, 7) <> 'sqlite_';
INSERT INTO INFORMATION_SCHEMA.TABLES SELECT @Database, 'dbo', name, CASE type WHEN 'U' THEN 'BASE TABLE' ELSE 'VIEW' END FROM sys.objects;
INSERT INTO INFORMATION_SCHEMA.COLUMNS SELECT @Database, 'dbo', t, name, cid + 1, CASE d WHEN 'integer' THEN 'int' WHEN 'blob' THEN 'varbinary' WHEN 'double' THEN 'float' ELSE d END, CASE WHEN ""notnull"" OR pk > 0 THEN 'NO' ELSE 'YES' END
  FROM (SELECT o.name t, p.*, lower(trim(substr(p.type, 1, instr(p.type || '(', '(') - 1))) d FROM sys.objects o, pragma_table_info(o.name, 'main') p);
INSERT INTO sys.columns SELECT o.object_id, p.name, p.cid + 1, p.pk = 1 AND upper(p.type) = 'INTEGER' AND m.sql LIKE '%AUTOINCREMENT%'
  FROM sys.objects o, main.sqlite_master m, pragma_table_info(o.name, 'main') p WHERE m.rowid = o.object_id;
INSERT INTO sys.indexes SELECT DISTINCT o.object_id, 'PK_' || o.name, 1, 1 FROM sys.objects o, pragma_table_info(o.name, 'main') p WHERE p.pk > 0;
INSERT INTO sys.indexes SELECT o.object_id, l.name, l.seq + 2, 0 FROM sys.objects o, pragma_index_list(o.name, 'main') l WHERE l.origin <> 'pk';
INSERT INTO sys.index_columns SELECT o.object_id, 1, p.cid + 1 FROM sys.objects o, pragma_table_info(o.name, 'main') p WHERE p.pk > 0;
INSERT INTO sys.index_columns SELECT i.object_id, i.index_id, c.cid + 1 FROM sys.indexes i, pragma_index_info(i.name, 'main') c WHERE i.index_id > 1 AND c.cid >= 0;";

        public static void Attach(SqlServerConnection db)
        {
            using (var cmd = db.CreateCommand())
            {
                cmd.CommandText = Views;
                cmd.ExecuteNonQuery();
            }
        }

        public static void Refresh(SqlServerConnection db)
        {
            using (var cmd = db.CreateCommand())
            {
                cmd.CommandText = Fill;
                var parameter = cmd.CreateParameter();
                parameter.ParameterName = "@Database";
                parameter.Value = db.Database;
                cmd.Parameters.Add(parameter);
                cmd.ExecuteNonQuery();
            }
        }

        /// <summary>OBJECT_ID(name) and COLUMNPROPERTY(id, column, 'IsIdentity' or 'ColumnID') as subqueries on the views.</summary>
        public static string Rewrite(string sql)
        {
            sql = ReplaceCalls(sql, "OBJECT_ID", a => "(SELECT o.object_id FROM sys.objects o WHERE (" + a[0] + ") IN (o.name, 'dbo.' || o.name))");
            return ReplaceCalls(sql, "COLUMNPROPERTY", a => "(SELECT CASE upper(" + a[2] + ") WHEN 'ISIDENTITY' THEN c.is_identity WHEN 'COLUMNID' THEN c.column_id END FROM sys.columns c WHERE c.object_id = (" + a[0] + ") AND c.name = (" + a[1] + "))");
        }

        /// <summary>Replaces each call of the function, outside string literals, with what its arguments give.</summary>
        static string ReplaceCalls(string sql, string function, Func<List<string>, string> replace)
        {
            var call = new Regex(@"'(?:[^']|'')*'|\b" + function + @"\s*\(", RegexOptions.IgnoreCase);
            int from = 0;
            for (Match m = call.Match(sql, from); m.Success; m = call.Match(sql, from))
            {
                from = m.Index + m.Length;
                if (m.Value[0] == '\'') continue;
                var args = new List<string>();
                int start = from, depth = 0, i = from;
                for (; depth >= 0; i++)
                {
                    if (sql[i] == '\'')
                    {
                        int close = sql.IndexOf('\'', i + 1);
                        i = close < 0 ? sql.Length : close;
                    }
                    else if (sql[i] == '(') depth++;
                    else if (sql[i] == ')') depth--;
                    else if (sql[i] == ',' && depth == 0)
                    {
                        args.Add(sql.Substring(start, i - start));
                        start = i + 1;
                    }
                }
                args.Add(sql.Substring(start, i - 1 - start));
                string text = replace(args);
                sql = sql.Substring(0, m.Index) + text + sql.Substring(i);
                from = m.Index + text.Length;
            }
            return sql;
        }
    }
}
