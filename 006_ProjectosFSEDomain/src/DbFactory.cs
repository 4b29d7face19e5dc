/*
 * Builds one shared OrmLite connection factory for SQL Server from the configured connection
 * string. Static helpers open a connection per call, run a single query or write, and dispose the
 * connection before returning. Extensions on IDbConnection test collections for items, run raw SQL
 * with a timeout, and add a mapped column only when the sp_columns listing lacks it. New int or
 * bool columns are then filled with 0. No setup call is needed, because the factory exists as soon
 * as the class is first touched.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Linq.Expressions;

#region OrmLite
using ServiceStack.OrmLite;
#endregion OrmLite

namespace ProjectosFSE.Domain
{
    public static class DbFactory
    {

        #region Conexão
        private static readonly string CnnName = "ProjectosFse";
        /// <summary>
        /// Static initializers run in textual order, so this is set before Get calls Init. If the
        /// configuration has no entry under CnnName, the indexer yields null and first use of the
        /// class fails with a type initialization error.
        /// </summary>
        public static readonly string CnnString = ConfigurationManager.ConnectionStrings[CnnName].ConnectionString;
        /// <summary>
        /// One factory is shared by every caller; each helper below opens and disposes its own
        /// connection from it, so no connection outlives a call.
        /// </summary>
        public static readonly OrmLiteConnectionFactory Get = Init();

        private static OrmLiteConnectionFactory Init()
        {
            return new OrmLiteConnectionFactory(CnnString, SqlServerDialect.Provider);
        }
        #endregion Conexão


        #region Extensões Para Campo
        #region GetColumnNames
        /// <summary>
        /// Runs the sp_columns system procedure for the table and collects the COLUMN_NAME of each
        /// returned row; a null name is sent as DBNull.
        /// </summary>
        private static List<string> GetColumnNames(this IDbConnection db, string tableName)
        {
            List<string> columnNames = new List<string>();

            using (IDbCommand cmd = db.CreateCommand())
            {
                cmd.CommandText = "exec sp_columns @tableName";
                IDbDataParameter tableParam = cmd.CreateParameter();
                tableParam.ParameterName = "@tableName";
                tableParam.Value = (object)tableName ?? DBNull.Value;
                cmd.Parameters.Add(tableParam);
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    int idx = reader.GetOrdinal("COLUMN_NAME");
                    columnNames.Add(reader.GetString(idx));
                }
                reader.Close();
            }

            return columnNames;
        }
        #endregion GetColumnNames

        #region ExecuteSql

        #region OT
        internal static int ExecuteSql(this IDbConnection db, string sql, int commandTimeout)
        {
            // Passing null for the params array leaves parameters null, which HasItems treats as
            // empty, so no parameters are added.
            return db.ExecuteSql(sql, commandTimeout, null);
        }

        /// <summary>
        /// Returns -1 without touching the database when the connection is null or the SQL is
        /// blank; otherwise returns the row count from ExecuteNonQuery.
        /// </summary>
        internal static int ExecuteSql(this IDbConnection db, string sql, int commandTimeout, params IDataParameter[] parameters)
        {
            if (db == null || string.IsNullOrWhiteSpace(sql))
                return -1;

            var cmd = db.CreateCommand();
            // The value is a command timeout in seconds.
            cmd.CommandTimeout = commandTimeout;
            cmd.CommandText = sql;
            if (parameters.HasItems())
            {
                foreach (var p in parameters)
                    cmd.Parameters.Add(p);
            }

            return cmd.ExecuteNonQuery();
        }
        #endregion OT

        #endregion ExecuteSql

        #region HasItems
        /// <summary>
        /// Returns if the source collection is not null and has values inside.
        /// </summary>
        /// <typeparam name="T">The type of the elements of source.</typeparam>
        /// <param name="ienumerable">A sequence whose elements to count.</param>
        public static bool HasItems<T>(this IEnumerable<T> ienumerable)
        {
            return ienumerable != null && ienumerable.Any();
        }

        /// <summary>
        /// Returns if a sequence contains any elements that match the specified condition.
        /// </summary>
        /// <typeparam name="T">The type of the elements of source.</typeparam>
        /// <param name="ienumerable">A sequence whose elements to count.</param>
        /// <param name="condition">A function to test each element for a condition.</param>
        public static bool HasItems<T>(this IEnumerable<T> ienumerable, Func<T, bool> condition)
        {
            return ienumerable != null && ienumerable.Any(condition);
        }

        public static bool HasItems<T>(this List<T> list)
        {
            return list != null && list.Any();
        }

        public static bool HasItems<T>(this List<T> list, Func<T, bool> condition)
        {
            return list != null && list.Any(condition);
        }
        #endregion HasItems

        #endregion Extensões Para Campo

        #region Select
        /// <summary>
        /// Each query helper opens a fresh connection from Get, makes one OrmLite call and disposes
        /// the connection; the returned List is already filled when the connection closes.
        /// </summary>
        public static List<T> Select<T>()
        {
            using (IDbConnection dbCon = Get.OpenDbConnection())
                return dbCon.Select<T>();
        }

        public static List<T> Select<T>(Expression<Func<T, bool>> filtro)
        {
            using (IDbConnection dbCon = Get.OpenDbConnection())
                return dbCon.Select<T>(filtro);
        }

        public static List<T> Select<T>(Func<SqlExpressionVisitor<T>, SqlExpressionVisitor<T>> expression)
        {
            using (IDbConnection dbCon = Get.OpenDbConnection())
                return dbCon.Select<T>(expression);
        }
        #endregion Select 

        #region Get
        public static TKey GetScalar<T, TKey>(Expression<Func<T, TKey>> field)
        {
            using (IDbConnection dbCon = Get.OpenDbConnection())
                return dbCon.GetScalar<T, TKey>(field);
        }

        public static TKey GetScalar<T, TKey>(Expression<Func<T, TKey>> field, Expression<Func<T, bool>> predicate)
        {
            using (IDbConnection dbCon = Get.OpenDbConnection())
                return dbCon.GetScalar<T, TKey>(field, predicate);
        }

        public static T FirstOrDefault<T>(Expression<Func<T, bool>> filtro)
        {
            using (IDbConnection dbCon = Get.OpenDbConnection())
                return dbCon.FirstOrDefault(filtro);
        }

        public static T GetByIdOrDefault<T>(object id)
        {
            using (IDbConnection dbCon = Get.OpenDbConnection())
                return dbCon.GetByIdOrDefault<T>(id);
        }
        #endregion Get

        #region Exists
        /// <summary>
        /// Decided by a COUNT query, so any count above zero gives true and an empty table gives
        /// false.
        /// </summary>
        public static bool Exists<T>()
        {
            return DbFactory.Count<T>() > 0L;
        }

        public static bool Exists<T>(Expression<Func<T, bool>> filtro)
        {
            return DbFactory.Count(filtro) > 0L;
        }
        #endregion Exists

        #region Count
        public static long Count<T>()
        {
            using (IDbConnection dbCon = Get.OpenDbConnection())
                return dbCon.Count<T>();
        }

        public static long Count<T>(Expression<Func<T, bool>> filtro)
        {
            using (IDbConnection dbCon = Get.OpenDbConnection())
                return dbCon.Count(filtro);
        }
        #endregion Count

        #region Delete 
        public static void Delete<T>(Expression<Func<T, bool>> filtro)where T: new()
        {
            using (IDbConnection dbCon = Get.OpenDbConnection())
                dbCon.Delete<T>(filtro);
        }
        #endregion Delete 

        #region Save
        /// <summary>
        /// This helper reads no id back, unlike the factories' Save methods, which call
        /// GetLastInsertId when Id is still 0.
        /// </summary>
        public static void Save<T>(T ObjX) where T : new()
        {
            using (IDbConnection dbCon = Get.OpenDbConnection())
                dbCon.Save(ObjX);
        }
        #endregion Save 

        #region Coluna Genérica para Todas as TABELAS - Para Adicionar Colunas

        public enum TamanhoCamposTexto
        {
            NumeroDeIdentificacao = 50,
            Nomes = 255,
            Moradas = 500,
            Localidades = 255,
            Codigos = 50,
            AreasDeInfluencia = 50,
            TextoPequeno = 500,
            TextoMedio = 1000,
            Listas = 2000,
            JSON = 8000
        }

        /// <summary>
        /// Adds the column mapped by field to T's table only if it is missing, so calling it again
        /// is harmless. Example: adding a bool property to a table that already has rows creates a
        /// nullable column and then sets it to 0 in every row, so those rows read false instead of
        /// NULL.
        /// </summary>
        public static void AddColumnIfNotExists<T>(this IDbConnection db, Expression<Func<T, object>> field)
        {
            var modelDef = ModelDefinition<T>.Definition;
            var tableName = modelDef.ModelName;

            var fieldDef = modelDef.GetFieldDefinition(field);

            // Any field that is not both primary key and unique is marked nullable before the
            // column is created, so adding it needs no value for rows already present.
            if (fieldDef.IsPrimaryKey == false || fieldDef.IsUnique == false)
                fieldDef.IsNullable = true;

            // The test uses List.Contains, an exact, case-sensitive comparison against the names
            // that sp_columns returns.
            if (db.TableHasColumn(tableName, fieldDef.FieldName)) return;

            db.AddColumn(typeof(T), fieldDef);

            // Only int and bool get this fill; int?, bool?, strings and byte arrays stay NULL in
            // existing rows.
            if (fieldDef.FieldType == typeof(int) || fieldDef.FieldType == typeof(bool))
                db.ExecuteNonQuery("update {0} set {1} = 0".Fmt(tableName, fieldDef.FieldName));
        }

        private static bool TableHasColumn(this IDbConnection db, string tableName, string columnName) => db.GetColumnNames(tableName).Contains(columnName);

        #endregion Coluna Genérica para Todas as TABELAS - Para Adicionar Colunas
    }

}
