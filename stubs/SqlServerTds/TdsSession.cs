// Stands in for SQL Server's side of one TDS 7.4 connection, as System.Data.SqlClient speaks it without
// encryption: the prelogin (encryption not supported, so the session stays in clear), the login (any user
// and password; the database must be a file of the data folder), SQL batches and sp_executesql calls with
// NVARCHAR parameters. Results go back as int, bigint and nvarchar(max) columns.
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Text;
using SqlServer;

namespace SqlServerTds
{
    sealed class TdsSession
    {
        const byte Prelogin = 0x12, Login7 = 0x10, SqlBatch = 0x01, Rpc = 0x03, Reply = 0x04;
        const ushort DoneMore = 0x01, DoneError = 0x02, DoneCount = 0x10;
        const ushort SpExecuteSql = 10;
        // SQL_Latin1_General_CP1_CI_AS, SQL Server's default collation.
        static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

        readonly TcpClient client;
        readonly NetworkStream stream;
        int packetSize = 4096;
        SqlServerConnection db;

        public TdsSession(TcpClient client)
        {
            this.client = client;
            stream = client.GetStream();
        }

        public void Run()
        {
            try
            {
                byte type;
                byte[] message;
                while ((message = Receive(out type)) != null)
                {
                    if (type == Prelogin) Send(PreloginAnswer());
                    else if (type == Login7) { if (!Login(message)) break; }
                    else if (type == SqlBatch) Send(Execute(Encoding.Unicode.GetString(message, HeadersLength(message), message.Length - HeadersLength(message)), new List<KeyValuePair<string, string>>()));
                    else if (type == Rpc) Send(Call(message));
                    else Send(Failure(50000, "Unsupported TDS message type " + type));
                }
            }
            catch (IOException)
            {
                // The client went away.
            }
            finally
            {
                if (db != null) db.Dispose();
                client.Close();
            }
        }

        byte[] Receive(out byte type)
        {
            var message = new MemoryStream();
            var header = new byte[8];
            type = 0;
            while (true)
            {
                if (!ReadFully(header, 8)) return null;
                type = header[0];
                var body = new byte[(header[2] << 8 | header[3]) - 8];
                if (!ReadFully(body, body.Length)) return null;
                message.Write(body, 0, body.Length);
                if ((header[1] & 1) != 0) return message.ToArray();
            }
        }

        bool ReadFully(byte[] buffer, int count)
        {
            for (int read = 0, n; read < count; read += n)
                if ((n = stream.Read(buffer, read, count - read)) == 0) return false;
            return true;
        }

        /// <summary>Sends a reply in packets of the negotiated size, the last one marked end of message.</summary>
        void Send(byte[] data)
        {
            int offset = 0;
            byte id = 1;
            do
            {
                int n = Math.Min(packetSize - 8, data.Length - offset);
                int length = n + 8;
                // Every packet header carries 0 where the session id goes, where SQL Server puts
                // the session's SPID.
                stream.Write(new byte[] { Reply, (byte)(offset + n == data.Length ? 1 : 0), (byte)(length >> 8), (byte)length, 0, 0, id++, 0 }, 0, 8);
                stream.Write(data, offset, n);
                offset += n;
            } while (offset < data.Length);
        }

        static byte[] PreloginAnswer()
        {
            // Options VERSION, ENCRYPTION (2: not supported), INSTOPT and MARS: token, offset and length, then their data.
            return new byte[]
            {
                0x00, 0, 21, 0, 6,
                0x01, 0, 27, 0, 1,
                0x02, 0, 28, 0, 1,
                0x04, 0, 29, 0, 1,
                0xFF,
                11, 0, 0, 0, 0, 0,
                2,
                0,
                0
            };
        }

        /// <summary>Logs the client on to the database its LOGIN7 names, or refuses it as SQL Server does a database it does not have.</summary>
        bool Login(byte[] message)
        {
            packetSize = BitConverter.ToInt32(message, 8);
            string database = Encoding.Unicode.GetString(message, BitConverter.ToUInt16(message, 68), BitConverter.ToUInt16(message, 70) * 2);
            string file = Directory.GetFiles(SqlServerFactory.DataFolder, "*.db")
                .FirstOrDefault(f => string.Equals(Path.GetFileNameWithoutExtension(f), database, StringComparison.OrdinalIgnoreCase));
            if (file == null)
            {
                Send(Failure(4060, "Cannot open database \"" + database + "\" requested by the login. The login failed."));
                return false;
            }
            database = Path.GetFileNameWithoutExtension(file);
            db = new SqlServerConnection { ConnectionString = "Database=" + database };
            db.Open();
            Catalog.Attach(db);

            var w = new BinaryWriter(new MemoryStream(), Encoding.Unicode);
            EnvChange(w, 1, database, "master");
            w.Write((byte)0xE3);
            w.Write((ushort)(3 + Collation.Length));
            w.Write((byte)7);
            w.Write((byte)Collation.Length);
            w.Write(Collation);
            w.Write((byte)0);
            EnvChange(w, 4, packetSize.ToString(CultureInfo.InvariantCulture), "4096");
            const string name = "SqlServerTds";
            w.Write((byte)0xAD);
            w.Write((ushort)(10 + name.Length * 2));
            w.Write((byte)1);
            w.Write(new byte[] { 0x74, 0x00, 0x00, 0x04 });
            BVarChar(w, name);
            w.Write(new byte[] { 11, 0, 0, 0 });
            Done(w, 0, 0);
            Send(((MemoryStream)w.BaseStream).ToArray());
            return true;
        }

        static int HeadersLength(byte[] message)
        {
            return BitConverter.ToInt32(message, 0);
        }

        /// <summary>An RPC of sp_executesql: the statement, its declaration, then the named values.</summary>
        byte[] Call(byte[] message)
        {
            int at = HeadersLength(message);
            ushort nameLength = BitConverter.ToUInt16(message, at);
            if (nameLength != 0xFFFF || BitConverter.ToUInt16(message, at + 2) != SpExecuteSql)
                return Failure(2812, "Only sp_executesql can be called.");
            at += 6;
            var values = new List<KeyValuePair<string, string>>();
            while (at < message.Length)
            {
                string name = Encoding.Unicode.GetString(message, at + 1, message[at] * 2);
                at += 1 + message[at] * 2 + 1;
                if (message[at] != 0xE7) return Failure(50000, "Only NVARCHAR parameters are supported.");
                ushort maxLength = BitConverter.ToUInt16(message, at + 1);
                at += 3 + Collation.Length;
                string value = null;
                if (maxLength != 0xFFFF)
                {
                    ushort length = BitConverter.ToUInt16(message, at);
                    at += 2;
                    if (length != 0xFFFF)
                    {
                        value = Encoding.Unicode.GetString(message, at, length);
                        at += length;
                    }
                }
                else if (BitConverter.ToUInt64(message, at) == ulong.MaxValue)
                    at += 8;
                else
                {
                    // nvarchar(max): a total length, then chunks, each after its length, up to an empty one.
                    var text = new StringBuilder();
                    at += 8;
                    for (int length = BitConverter.ToInt32(message, at); length > 0; length = BitConverter.ToInt32(message, at))
                    {
                        text.Append(Encoding.Unicode.GetString(message, at + 4, length));
                        at += 4 + length;
                    }
                    at += 4;
                    value = text.ToString();
                }
                values.Add(new KeyValuePair<string, string>(name, value));
            }
            // The second value, the parameter declaration, is skipped, so names and types are not
            // checked against it. SQL Server refuses a parameter that the declaration does not
            // list.
            return Execute(values[0].Value, values.Skip(2).ToList());
        }

        /// <summary>Runs the statement on the database and answers with its result sets, or with the error.</summary>
        byte[] Execute(string sql, List<KeyValuePair<string, string>> parameters)
        {
            var w = new BinaryWriter(new MemoryStream(), Encoding.Unicode);
            try
            {
                Catalog.Refresh(db);
                using (var cmd = db.CreateCommand())
                {
                    cmd.CommandText = Catalog.Rewrite(sql);
                    foreach (var p in parameters)
                    {
                        var parameter = cmd.CreateParameter();
                        parameter.ParameterName = p.Key;
                        parameter.Value = (object)p.Value ?? DBNull.Value;
                        cmd.Parameters.Add(parameter);
                    }
                    using (var reader = cmd.ExecuteReader())
                    {
                        do
                        {
                            if (reader.FieldCount > 0) ResultSet(w, reader);
                        } while (reader.NextResult());
                        Done(w, reader.RecordsAffected >= 0 ? DoneCount : (ushort)0, Math.Max(reader.RecordsAffected, 0));
                    }
                }
            }
            catch (Exception e)
            {
                // Any failure of the statement goes back as error 50000 carrying the exception's
                // message, where SQL Server gives each error its own number.
                return Failure(50000, e.Message);
            }
            return ((MemoryStream)w.BaseStream).ToArray();
        }

        /// <summary>
        /// COLMETADATA, one ROW per row, and a DONE with the count. A column whose values are all
        /// 32-bit (or 64-bit) integers goes as int (bigint); any other as nvarchar(max).
        /// </summary>
        static void ResultSet(BinaryWriter w, DbDataReader reader)
        {
            var rows = new List<object[]>();
            while (reader.Read())
            {
                var row = new object[reader.FieldCount];
                reader.GetValues(row);
                rows.Add(row);
            }
            var types = new Type[reader.FieldCount];
            for (int i = 0; i < types.Length; i++)
            {
                var found = rows.Select(r => r[i]).Where(v => !(v is DBNull)).Select(v => v.GetType()).Distinct().ToList();
                // The type comes from the values actually read, not from a declaration. A column
                // that is all NULL, or has no rows, becomes nvarchar(max), and so does one mixing
                // int and long values. SQL Server gives the column's declared type whatever the
                // data.
                types[i] = found.Count == 1 && (found[0] == typeof(int) || found[0] == typeof(long)) ? found[0] : typeof(string);
            }
            w.Write((byte)0x81);
            w.Write((ushort)types.Length);
            for (int i = 0; i < types.Length; i++)
            {
                w.Write(0u);
                w.Write((ushort)1);
                if (types[i] == typeof(string))
                {
                    w.Write((byte)0xE7);
                    w.Write((ushort)0xFFFF);
                    w.Write(Collation);
                }
                else
                {
                    w.Write((byte)0x26);
                    w.Write((byte)(types[i] == typeof(int) ? 4 : 8));
                }
                BVarChar(w, reader.GetName(i));
            }
            foreach (var row in rows)
            {
                w.Write((byte)0xD1);
                for (int i = 0; i < types.Length; i++)
                {
                    object value = row[i];
                    if (types[i] == typeof(int)) { w.Write((byte)(value is DBNull ? 0 : 4)); if (!(value is DBNull)) w.Write((int)value); }
                    else if (types[i] == typeof(long)) { w.Write((byte)(value is DBNull ? 0 : 8)); if (!(value is DBNull)) w.Write((long)value); }
                    else if (value is DBNull) w.Write(ulong.MaxValue);
                    else
                    {
                        var bytes = Encoding.Unicode.GetBytes(Convert.ToString(value, CultureInfo.InvariantCulture));
                        w.Write((ulong)bytes.Length);
                        if (bytes.Length > 0) { w.Write(bytes.Length); w.Write(bytes); }
                        w.Write(0);
                    }
                }
            }
            Done(w, DoneMore | DoneCount, rows.Count);
        }

        static byte[] Failure(int number, string text)
        {
            const string server = "SqlServerTds";
            var w = new BinaryWriter(new MemoryStream(), Encoding.Unicode);
            w.Write((byte)0xAA);
            w.Write((ushort)(4 + 1 + 1 + 2 + text.Length * 2 + 1 + server.Length * 2 + 1 + 4));
            w.Write(number);
            w.Write((byte)1);
            w.Write((byte)(number == 4060 ? 11 : 16));
            w.Write((ushort)text.Length);
            w.Write(Encoding.Unicode.GetBytes(text));
            BVarChar(w, server);
            BVarChar(w, "");
            // The line number is always 1, where SQL Server reports the line of the batch where
            // the error arose.
            w.Write(1);
            Done(w, DoneError, 0);
            return ((MemoryStream)w.BaseStream).ToArray();
        }

        static void EnvChange(BinaryWriter w, byte type, string value, string old)
        {
            w.Write((byte)0xE3);
            w.Write((ushort)(3 + (value.Length + old.Length) * 2));
            w.Write(type);
            BVarChar(w, value);
            BVarChar(w, old);
        }

        static void Done(BinaryWriter w, ushort status, long count)
        {
            w.Write((byte)0xFD);
            w.Write(status);
            w.Write((ushort)0);
            w.Write(count);
        }

        static void BVarChar(BinaryWriter w, string s)
        {
            w.Write((byte)s.Length);
            w.Write(Encoding.Unicode.GetBytes(s));
        }
    }
}
