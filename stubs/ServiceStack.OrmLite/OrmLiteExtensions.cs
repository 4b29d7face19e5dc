// Stands in for ServiceStack.OrmLite's IDbConnection extension methods (read, write and schema) that the domain uses.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Linq.Expressions;

namespace ServiceStack.OrmLite
{
    public static class OrmLiteExtensions
    {
        private static IOrmLiteDialectProvider Dialect => OrmLiteConfig.DialectProvider;

        #region Read
        public static List<T> Select<T>(this IDbConnection db)
        {
            return db.Select(new SqlExpressionVisitor<T>());
        }

        public static List<T> Select<T>(this IDbConnection db, Expression<Func<T, bool>> predicate)
        {
            return db.Select(new SqlExpressionVisitor<T>().Where(predicate));
        }

        public static List<T> Select<T>(this IDbConnection db, Func<SqlExpressionVisitor<T>, SqlExpressionVisitor<T>> expression)
        {
            return db.Select(expression(new SqlExpressionVisitor<T>()));
        }

        public static List<T> Select<T>(this IDbConnection db, SqlExpressionVisitor<T> visitor)
        {
            var def = visitor.ModelDef;
            var sql = "SELECT " + string.Join(", ", def.FieldDefinitions.Select(f => Dialect.GetQuotedName(f.FieldName)))
                + " FROM " + Dialect.GetQuotedName(def.ModelName) + visitor.WhereClause;
            var list = new List<T>();
            using (var cmd = Command(db, sql, visitor.Params))
            using (var reader = cmd.ExecuteReader())
            {
                while (reader.Read())
                {
                    var row = Activator.CreateInstance<T>();
                    for (int i = 0; i < def.FieldDefinitions.Count; i++)
                    {
                        var f = def.FieldDefinitions[i];
                        f.PropertyInfo.SetValue(row, ConvertTo(reader.GetValue(i), f.PropertyInfo.PropertyType));
                    }
                    list.Add(row);
                }
            }
            return list;
        }

        public static T FirstOrDefault<T>(this IDbConnection db, Expression<Func<T, bool>> predicate)
        {
            return db.Select(predicate).FirstOrDefault();
        }

        public static T GetByIdOrDefault<T>(this IDbConnection db, object id)
        {
            var v = new SqlExpressionVisitor<T>();
            return db.Select(v.WhereEquals(v.ModelDef.PrimaryKey, id)).FirstOrDefault();
        }

        public static TKey GetScalar<T, TKey>(this IDbConnection db, Expression<Func<T, TKey>> field)
        {
            return db.GetScalar(field, null);
        }

        public static TKey GetScalar<T, TKey>(this IDbConnection db, Expression<Func<T, TKey>> field, Expression<Func<T, bool>> predicate)
        {
            var v = new SqlExpressionVisitor<T>().Where(predicate);
            var sql = "SELECT " + Dialect.GetQuotedName(v.ModelDef.FieldFor(field.Body).FieldName)
                + " FROM " + Dialect.GetQuotedName(v.ModelDef.ModelName) + v.WhereClause;
            using (var cmd = Command(db, sql, v.Params))
                return (TKey)ConvertTo(cmd.ExecuteScalar(), typeof(TKey));
        }

        public static long Count<T>(this IDbConnection db)
        {
            return db.Count<T>(null);
        }

        public static long Count<T>(this IDbConnection db, Expression<Func<T, bool>> predicate)
        {
            var v = new SqlExpressionVisitor<T>().Where(predicate);
            var sql = "SELECT COUNT(*) FROM " + Dialect.GetQuotedName(v.ModelDef.ModelName) + v.WhereClause;
            using (var cmd = Command(db, sql, v.Params))
                return Convert.ToInt64(cmd.ExecuteScalar());
        }

        public static long GetLastInsertId(this IDbConnection db)
        {
            using (var cmd = Command(db, Dialect.LastInsertIdSql, null))
                return Convert.ToInt64(cmd.ExecuteScalar());
        }
        #endregion Read

        #region Write
        public static int Delete<T>(this IDbConnection db, Expression<Func<T, bool>> predicate)
        {
            var v = new SqlExpressionVisitor<T>().Where(predicate);
            var sql = "DELETE FROM " + Dialect.GetQuotedName(v.ModelDef.ModelName) + v.WhereClause;
            using (var cmd = Command(db, sql, v.Params))
                return cmd.ExecuteNonQuery();
        }

        /// <summary>
        /// Inserts a row whose auto-increment key is unset; otherwise updates the row with its key, inserting it when there
        /// is none. The generated key is not written back to the object.
        /// </summary>
        public static void Save<T>(this IDbConnection db, T obj)
        {
            var def = ModelDefinition<T>.Definition;
            var pk = def.PrimaryKey;
            var id = pk.PropertyInfo.GetValue(obj);
            var isNew = pk.AutoIncrement && (id == null || Convert.ToInt64(id) == 0);
            if (!isNew)
            {
                var sets = def.FieldDefinitions.Where(f => f != pk).ToList();
                var values = sets.Select(f => f.PropertyInfo.GetValue(obj)).ToList();
                var sql = "UPDATE " + Dialect.GetQuotedName(def.ModelName) + " SET "
                    + string.Join(", ", sets.Select((f, i) => Dialect.GetQuotedName(f.FieldName) + " = @p" + i))
                    + " WHERE " + Dialect.GetQuotedName(pk.FieldName) + " = @p" + sets.Count;
                values.Add(id);
                using (var cmd = Command(db, sql, values))
                    if (cmd.ExecuteNonQuery() > 0) return;
            }
            var fields = def.FieldDefinitions.Where(f => !(isNew && f == pk)).ToList();
            var insert = "INSERT INTO " + Dialect.GetQuotedName(def.ModelName)
                + " (" + string.Join(", ", fields.Select(f => Dialect.GetQuotedName(f.FieldName))) + ") VALUES ("
                + string.Join(", ", fields.Select((f, i) => "@p" + i)) + ")";
            using (var cmd = Command(db, insert, fields.Select(f => f.PropertyInfo.GetValue(obj)).ToList()))
                cmd.ExecuteNonQuery();
        }

        public static void SaveAll<T>(this IDbConnection db, IEnumerable<T> objs)
        {
            using (var tx = db.BeginTransaction())
            {
                foreach (var obj in objs)
                    db.Save(obj);
                tx.Commit();
            }
        }

        public static int ExecuteNonQuery(this IDbConnection db, string sql)
        {
            using (var cmd = Command(db, sql, null))
                return cmd.ExecuteNonQuery();
        }
        #endregion Write

        #region Schema
        public static void AddColumn(this IDbConnection db, Type modelType, FieldDefinition fieldDef)
        {
            var def = ModelDefinition.For(modelType);
            db.ExecuteNonQuery("ALTER TABLE " + Dialect.GetQuotedName(def.ModelName) + " ADD " + Dialect.GetQuotedName(fieldDef.FieldName)
                + " " + Dialect.GetColumnTypeDefinition(fieldDef.FieldType) + (fieldDef.IsNullable ? " NULL" : " NOT NULL"));
        }
        #endregion Schema

        /// <summary>string.Format with this text as the format.</summary>
        public static string Fmt(this string format, params object[] args)
        {
            return string.Format(format, args);
        }

        internal static SqlExpressionVisitor<T> WhereEquals<T>(this SqlExpressionVisitor<T> v, FieldDefinition field, object value)
        {
            var p = Expression.Parameter(typeof(T), "x");
            var member = Expression.Property(p, field.PropertyInfo);
            var body = Expression.Equal(member, Expression.Convert(Expression.Constant(ConvertTo(value, field.PropertyInfo.PropertyType)), member.Type));
            return v.Where(Expression.Lambda<Func<T, bool>>(body, p));
        }

        private static IDbCommand Command(IDbConnection db, string sql, IList<object> values)
        {
            var cmd = db.CreateCommand();
            cmd.CommandText = sql;
            for (int i = 0; values != null && i < values.Count; i++)
            {
                var p = cmd.CreateParameter();
                p.ParameterName = "@p" + i;
                p.Value = values[i] ?? DBNull.Value;
                cmd.Parameters.Add(p);
            }
            return cmd;
        }

        internal static object ConvertTo(object value, Type type)
        {
            var t = Nullable.GetUnderlyingType(type) ?? type;
            if (value == null || value is DBNull)
                return type.IsValueType && Nullable.GetUnderlyingType(type) == null ? Activator.CreateInstance(type) : null;
            if (t.IsInstanceOfType(value)) return value;
            if (t == typeof(bool) && value is string s) return s == "1" || bool.Parse(s);
            if (t.IsEnum) return Enum.ToObject(t, value);
            return System.Convert.ChangeType(value, t, CultureInfo.InvariantCulture);
        }
    }
}
