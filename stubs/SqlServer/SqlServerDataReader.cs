// Stands in for SQL Server's data reader: reads SQLite rows, giving the 32-bit integers SQL Server
// gives for int columns, rowid keys and expressions (COUNT, YEAR, ...) instead of SQLite's 64-bit ones.
using System;
using System.Collections;
using System.Data;
using System.Data.Common;
using Mono.Data.Sqlite;

namespace SqlServer
{
    public sealed class SqlServerDataReader : DbDataReader
    {
        readonly SqliteDataReader inner;

        internal SqlServerDataReader(SqliteDataReader inner)
        {
            this.inner = inner;
        }

        // Only a column declared BIGINT/LONG keeps 64 bits.
        bool Narrowed(int i)
        {
            if (inner.GetFieldType(i) != typeof(long)) return false;
            string declared = (inner.GetDataTypeName(i) ?? "").ToUpperInvariant();
            return !declared.Contains("BIGINT") && !declared.Contains("LONG");
        }

        public override Type GetFieldType(int ordinal)
        {
            return Narrowed(ordinal) ? typeof(int) : inner.GetFieldType(ordinal);
        }

        public override object GetValue(int ordinal)
        {
            object value = inner.GetValue(ordinal);
            return value is long && Narrowed(ordinal) ? (object)checked((int)(long)value) : value;
        }

        public override int GetValues(object[] values)
        {
            int n = Math.Min(values.Length, FieldCount);
            for (int i = 0; i < n; i++) values[i] = GetValue(i);
            return n;
        }

        public override DataTable GetSchemaTable()
        {
            DataTable schema = inner.GetSchemaTable();
            if (schema == null) return null;
            for (int i = 0; i < schema.Rows.Count && i < FieldCount; i++)
                if (Narrowed(i)) schema.Rows[i]["DataType"] = typeof(int);
            return schema;
        }

        /// <summary>
        /// The value is converted whatever its type, so a REAL 2.5 gives 2 and the text '7' gives
        /// 7. SqlDataReader.GetInt32 does no conversion and throws InvalidCastException for a
        /// column that is not int.
        /// </summary>
        public override int GetInt32(int ordinal) { return Convert.ToInt32(GetValue(ordinal)); }
        public override object this[int ordinal] { get { return GetValue(ordinal); } }
        public override object this[string name] { get { return GetValue(GetOrdinal(name)); } }
        public override int Depth { get { return inner.Depth; } }
        public override int FieldCount { get { return inner.FieldCount; } }
        public override bool HasRows { get { return inner.HasRows; } }
        public override bool IsClosed { get { return inner.IsClosed; } }
        public override int RecordsAffected { get { return inner.RecordsAffected; } }
        public override bool GetBoolean(int ordinal) { return inner.GetBoolean(ordinal); }
        public override byte GetByte(int ordinal) { return inner.GetByte(ordinal); }
        public override long GetBytes(int ordinal, long dataOffset, byte[] buffer, int bufferOffset, int length) { return inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length); }
        public override char GetChar(int ordinal) { return inner.GetChar(ordinal); }
        public override long GetChars(int ordinal, long dataOffset, char[] buffer, int bufferOffset, int length) { return inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length); }
        public override string GetDataTypeName(int ordinal) { return inner.GetDataTypeName(ordinal); }
        public override DateTime GetDateTime(int ordinal) { return inner.GetDateTime(ordinal); }
        public override decimal GetDecimal(int ordinal) { return inner.GetDecimal(ordinal); }
        public override double GetDouble(int ordinal) { return inner.GetDouble(ordinal); }
        public override IEnumerator GetEnumerator() { return new DbEnumerator(this); }
        public override float GetFloat(int ordinal) { return inner.GetFloat(ordinal); }
        public override Guid GetGuid(int ordinal) { return inner.GetGuid(ordinal); }
        public override short GetInt16(int ordinal) { return inner.GetInt16(ordinal); }
        public override long GetInt64(int ordinal) { return inner.GetInt64(ordinal); }
        public override string GetName(int ordinal) { return inner.GetName(ordinal); }
        public override int GetOrdinal(string name) { return inner.GetOrdinal(name); }
        public override string GetString(int ordinal) { return inner.GetString(ordinal); }
        public override bool IsDBNull(int ordinal) { return inner.IsDBNull(ordinal); }
        public override bool NextResult() { return inner.NextResult(); }
        public override bool Read() { return inner.Read(); }
        public override void Close() { inner.Close(); }
    }
}
