// Part of the SQL Server stand-in (stubs/TdsServer): one client connection in TDS 7.4, as much as
// Mono's System.Data.SqlClient uses: prelogin (no encryption), login, SQL batches, RPC sp_executesql
// with parameters, result sets with column metadata, DONE tokens with row counts, errors, attention.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;

namespace TdsServer
{
    /// <summary>
    /// Run reads each client message, joining packets until the end-of-message bit, and clears the
    /// shared reply buffer. It then writes the answer tokens into that buffer through writer, and
    /// Send cuts it into reply packets of the size agreed at login. Batches and sp_executesql calls
    /// go to SqlRunner. Each statement's result set and DONE token are written in order, and a
    /// failure writes an ERROR token and an error DONE.
    /// </summary>
    sealed class TdsSession
    {
        const byte SqlBatch = 1, Rpc = 3, Reply = 4, Attention = 6, Login7 = 16, Prelogin = 18;
        const byte Done = 0xFD, DoneProc = 0xFE, DoneInProc = 0xFF;
        const ushort DoneMore = 0x01, DoneError = 0x02, DoneCount = 0x10, DoneAttention = 0x20;
        const byte IntN = 0x26, FloatN = 0x6D, MoneyN = 0x6E, NVarChar = 0xE7;
        const ushort SpExecuteSql = 10;
        // LCID 1033, case-insensitive, accent-sensitive, sort id 52 (Latin1 general)
        static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

        readonly Stream stream;
        readonly SqlRunner runner;
        readonly MemoryStream reply = new MemoryStream();
        readonly BinaryWriter writer;
        int packetSize = 4096;

        public TdsSession(Stream stream, SqlRunner runner)
        {
            this.stream = stream;
            this.runner = runner;
            writer = new BinaryWriter(reply, Encoding.Unicode);
        }

        public void Run()
        {
            byte type;
            byte[] message;
            while ((message = ReadMessage(out type)) != null)
            {
                reply.SetLength(0);
                switch (type)
                {
                    case Prelogin: WritePrelogin(); break;
                    case Login7: Login(message); break;
                    case SqlBatch: RunBatch(message); break;
                    case Rpc: RunRpc(message); break;
                    case Attention: WriteDone(Done, DoneAttention, 0, 0); break;
                    default:
                        // Message types other than prelogin, login, batch, RPC and attention get
                        // an error here, whereas SQL Server also serves others, such as bulk load
                        // and transaction manager requests.
                        WriteError("TDS message type " + type + " is not served by this stand-in");
                        WriteDone(Done, DoneError, 0, 0);
                        break;
                }
                Send();
            }
        }

        // A message is one or more packets; the last has status bit 0x01 (end of message).
        byte[] ReadMessage(out byte type)
        {
            type = 0;
            var body = new MemoryStream();
            var header = new byte[8];
            while (true)
            {
                if (!ReadFully(header)) return null;
                type = header[0];
                var data = new byte[((header[2] << 8) | header[3]) - 8];
                if (!ReadFully(data)) return null;
                body.Write(data, 0, data.Length);
                if ((header[1] & 0x01) != 0) return body.ToArray();
            }
        }

        bool ReadFully(byte[] buffer)
        {
            int done = 0;
            while (done < buffer.Length)
            {
                int n = stream.Read(buffer, done, buffer.Length - done);
                if (n <= 0) return false;
                done += n;
            }
            return true;
        }

        void Send()
        {
            byte[] data = reply.ToArray();
            int max = packetSize - 8, offset = 0;
            byte packetId = 1;
            do
            {
                int n = Math.Min(max, data.Length - offset);
                bool last = offset + n == data.Length;
                var packet = new byte[n + 8];
                packet[0] = Reply;
                packet[1] = (byte)(last ? 1 : 0);
                packet[2] = (byte)((n + 8) >> 8);
                packet[3] = (byte)(n + 8);
                packet[6] = packetId++;
                Buffer.BlockCopy(data, offset, packet, 8, n);
                stream.Write(packet, 0, packet.Length);
                offset += n;
            } while (offset < data.Length);
            stream.Flush();
        }

        void WritePrelogin()
        {
            // VERSION (6 bytes) and ENCRYPTION = NOT_SUP (2): the login and everything after go in plain TDS.
            byte[] version = { 14, 0, 0, 0, 0, 0 };
            const int start = 2 * 5 + 1;
            writer.Write((byte)0); WriteBigEndian((ushort)start); WriteBigEndian((ushort)version.Length);
            writer.Write((byte)1); WriteBigEndian((ushort)(start + version.Length)); WriteBigEndian((ushort)1);
            writer.Write((byte)0xFF);
            writer.Write(version);
            writer.Write((byte)2);
        }

        void Login(byte[] login)
        {
            // Any user and password are taken; the packet size and database are read from the login record.
            packetSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(login, 8)));
            int databaseOffset = BitConverter.ToUInt16(login, 68), databaseLength = BitConverter.ToUInt16(login, 70);
            string database = databaseLength > 0 ? Encoding.Unicode.GetString(login, databaseOffset, databaseLength * 2) : "Northwind";

            var ack = new MemoryStream();
            var a = new BinaryWriter(ack, Encoding.Unicode);
            a.Write((byte)1);                          // interface: SQL
            a.Write(new byte[] { 0x74, 0, 0, 4 });     // TDS 7.4
            WriteBVarChar(a, "TdsServer");
            a.Write(new byte[] { 14, 0, 0, 0 });
            writer.Write((byte)0xAD);
            writer.Write((ushort)ack.Length);
            writer.Write(ack.ToArray());

            var change = new MemoryStream();
            var c = new BinaryWriter(change, Encoding.Unicode);
            c.Write((byte)1);                          // database
            WriteBVarChar(c, database);
            WriteBVarChar(c, "master");
            WriteEnvChange(change.ToArray());
            change.SetLength(0);
            c.Write((byte)7);                          // SQL collation
            c.Write((byte)Collation.Length);
            c.Write(Collation);
            c.Write((byte)0);
            WriteEnvChange(change.ToArray());
            WriteDone(Done, 0, 0, 0);
        }

        void WriteEnvChange(byte[] change)
        {
            writer.Write((byte)0xE3);
            writer.Write((ushort)change.Length);
            writer.Write(change);
        }

        void RunBatch(byte[] message)
        {
            int headers = BitConverter.ToInt32(message, 0);
            string sql = Encoding.Unicode.GetString(message, headers, message.Length - headers);
            Execute(sql, new Dictionary<string, object>(), Done);
            WriteDone(Done, 0, 0, 0);
        }

        void RunRpc(byte[] message)
        {
            var reader = new BinaryReader(new MemoryStream(message), Encoding.Unicode);
            reader.BaseStream.Position = BitConverter.ToInt32(message, 0);
            ushort nameLength = reader.ReadUInt16();
            string procedure = nameLength == 0xFFFF ? (reader.ReadUInt16() == SpExecuteSql ? "sp_executesql" : "?")
                : new string(reader.ReadChars(nameLength));
            reader.ReadUInt16();                       // option flags
            var arguments = new List<KeyValuePair<string, object>>();
            try
            {
                while (reader.BaseStream.Position < message.Length)
                {
                    string name = new string(reader.ReadChars(reader.ReadByte()));
                    reader.ReadByte();                 // status flags
                    arguments.Add(new KeyValuePair<string, object>(name, ReadValue(reader)));
                }
                // Only sp_executesql is run; SQL Server runs any named stored procedure, but here
                // every other name gets an error.
                if (!procedure.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) || arguments.Count == 0)
                    throw new NotSupportedException("Procedure " + procedure + " is not served by this stand-in");
            }
            catch (NotSupportedException e)
            {
                WriteError(e.Message);
                WriteDone(DoneProc, DoneError, 0, 0);
                return;
            }
            // sp_executesql: @stmt, @params (their declarations), then the parameter values by name
            var parameters = new Dictionary<string, object>();
            for (int i = 2; i < arguments.Count; i++) parameters[arguments[i].Key] = arguments[i].Value;
            Execute((string)arguments[0].Value, parameters, DoneInProc);
            writer.Write((byte)0x79);                  // RETURNSTATUS
            // The return status is always 0 here; SQL Server sends the procedure's own return
            // value.
            writer.Write(0);
            WriteDone(DoneProc, 0, 0, 0);
        }

        object ReadValue(BinaryReader reader)
        {
            byte type = reader.ReadByte();
            if (type == NVarChar)
            {
                ushort maxLength = reader.ReadUInt16();
                reader.ReadBytes(Collation.Length);
                // nvarchar(max) parameters, which are sent as partially length-prefixed data, are
                // refused here, though SQL Server accepts them.
                if (maxLength == 0xFFFF) throw new NotSupportedException("nvarchar(max) is not served by this stand-in");
                ushort length = reader.ReadUInt16();
                return length == 0xFFFF ? (object)DBNull.Value : Encoding.Unicode.GetString(reader.ReadBytes(length));
            }
            if (type != IntN && type != MoneyN && type != FloatN)
                throw new NotSupportedException(string.Format("TDS type 0x{0:X2} is not served by this stand-in", type));
            reader.ReadByte();                         // maximum length
            byte size = reader.ReadByte();
            if (size == 0) return DBNull.Value;
            if (type == IntN)
                return size == 1 ? reader.ReadByte() : size == 2 ? reader.ReadInt16() : size == 4 ? reader.ReadInt32() : (object)reader.ReadInt64();
            if (type == MoneyN)
            {
                long scaled = size == 4 ? reader.ReadInt32() : ((long)reader.ReadInt32() << 32) | reader.ReadUInt32();
                // SQLite keeps decimal(19,4) as a number: bind the double so that comparisons with stored values hold.
                return (double)(scaled / 10000m);
            }
            // A real is a 4-byte float: its shortest decimal text gives the double SQLite stored for it.
            return size == 4 ? double.Parse(reader.ReadSingle().ToString("R", CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
                : reader.ReadDouble();
        }

        void Execute(string sql, IDictionary<string, object> parameters, byte doneToken)
        {
            try
            {
                foreach (StatementResult result in runner.Run(sql, parameters))
                {
                    ushort command;
                    switch (result.Verb)
                    {
                        case "INSERT": command = 0xC3; break;
                        case "DELETE": command = 0xC4; break;
                        case "UPDATE": command = 0xC5; break;
                        default: command = 0xC1; break;
                    }
                    if (result.Names != null) WriteResultSet(result);
                    bool counted = result.Names != null || command != 0xC1;
                    WriteDone(doneToken, (ushort)(DoneMore | (counted ? DoneCount : 0)), command, result.Count);
                }
            }
            catch (Exception e)
            {
                WriteError(e.Message);
                WriteDone(doneToken, DoneMore | DoneError, 0, 0);
            }
        }

        void WriteResultSet(StatementResult result)
        {
            int n = result.Names.Length;
            var types = new byte[n];
            var sizes = new byte[n];
            writer.Write((byte)0x81);                  // COLMETADATA
            writer.Write((ushort)n);
            for (int i = 0; i < n; i++)
            {
                Describe(result.DeclaredTypes[i], result.FieldTypes[i], out types[i], out sizes[i]);
                writer.Write(0);                       // user type
                writer.Write((ushort)0x0009);          // nullable, updateable
                writer.Write(types[i]);
                if (types[i] == NVarChar)
                {
                    writer.Write((ushort)8000);
                    writer.Write(Collation);
                }
                else writer.Write(sizes[i]);
                WriteBVarChar(writer, result.Names[i]);
            }
            foreach (object[] row in result.Rows)
            {
                writer.Write((byte)0xD1);              // ROW
                for (int i = 0; i < n; i++)
                {
                    object value = row[i];
                    if (types[i] == NVarChar)
                    {
                        if (value == null || value is DBNull) { writer.Write((ushort)0xFFFF); continue; }
                        byte[] text = Encoding.Unicode.GetBytes(Convert.ToString(value, CultureInfo.InvariantCulture));
                        writer.Write((ushort)text.Length);
                        writer.Write(text);
                        continue;
                    }
                    if (value == null || value is DBNull) { writer.Write((byte)0); continue; }
                    writer.Write(sizes[i]);
                    if (types[i] == MoneyN)
                    {
                        long scaled = (long)decimal.Round(Convert.ToDecimal(value, CultureInfo.InvariantCulture) * 10000m);
                        writer.Write((int)(scaled >> 32));
                        writer.Write((uint)scaled);
                    }
                    else if (types[i] == FloatN)
                    {
                        double d = Convert.ToDouble(value, CultureInfo.InvariantCulture);
                        if (sizes[i] == 4) writer.Write((float)d); else writer.Write(d);
                    }
                    else
                    {
                        long l = Convert.ToInt64(value, CultureInfo.InvariantCulture);
                        writer.Write(BitConverter.GetBytes(l), 0, sizes[i]);
                    }
                }
            }
        }

        // The SQL Server type of a column, from its declared SQLite type (or, for expressions, its value type).
        static void Describe(string declared, Type fieldType, out byte type, out byte size)
        {
            // Every column is reported as intn, moneyn, floatn or nvarchar(4000). Decimal and
            // numeric columns come back as money, and dates come back as text, unlike SQL Server,
            // which reports each column's own type.
            string t = (declared ?? "").ToLowerInvariant();
            type = IntN;
            size = 4;
            if (t.StartsWith("smallint")) size = 2;
            else if (t.StartsWith("tinyint")) size = 1;
            else if (t.StartsWith("bigint")) size = 8;
            else if (t.Contains("int")) size = 4;
            else if (t.Contains("money") || t.StartsWith("decimal") || t.StartsWith("numeric")) { type = MoneyN; size = 8; }
            else if (t.StartsWith("real")) { type = FloatN; size = 4; }
            else if (t.StartsWith("float") || t.StartsWith("double")) { type = FloatN; size = 8; }
            else if (t.Length == 0 && fieldType == typeof(long)) size = 8;
            else if (t.Length == 0 && fieldType == typeof(double)) { type = FloatN; size = 8; }
            else type = NVarChar;
        }

        void WriteError(string message)
        {
            var error = new MemoryStream();
            var e = new BinaryWriter(error, Encoding.Unicode);
            e.Write(50000);                            // number
            e.Write((byte)1);                          // state
            e.Write((byte)16);                         // class: user error
            e.Write((ushort)message.Length);
            e.Write(message.ToCharArray());
            WriteBVarChar(e, "TdsServer");
            WriteBVarChar(e, "");
            e.Write(1);                                // line
            writer.Write((byte)0xAA);
            writer.Write((ushort)error.Length);
            writer.Write(error.ToArray());
        }

        void WriteDone(byte token, ushort status, ushort command, long count)
        {
            writer.Write(token);
            writer.Write(status);
            writer.Write(command);
            writer.Write(count);
        }

        static void WriteBVarChar(BinaryWriter w, string s)
        {
            w.Write((byte)s.Length);
            w.Write(s.ToCharArray());
        }

        void WriteBigEndian(ushort value)
        {
            writer.Write((byte)(value >> 8));
            writer.Write((byte)value);
        }
    }
}
