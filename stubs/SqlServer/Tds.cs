// Part of the SQL Server stand-in: one client connection speaking TDS 7.4. It answers PRELOGIN
// without encryption, accepts any LOGIN7, and runs SQL batches and sp_executesql RPC calls on
// SQLite through Dialect, answering with column metadata, rows, DONE tokens carrying the true
// row counts, and an ERROR token with the message when a statement fails.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Sockets;
using System.Text;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn
{
    sealed class TdsConnection
    {
        const byte SqlBatch = 0x01, Rpc = 0x03, TabularResult = 0x04, Login7 = 0x10, PreLogin = 0x12;
        const byte TokenColMetadata = 0x81, TokenRow = 0xD1, TokenDone = 0xFD, TokenDoneProc = 0xFE,
            TokenDoneInProc = 0xFF, TokenError = 0xAA, TokenLoginAck = 0xAD, TokenEnvChange = 0xE3, TokenReturnStatus = 0x79;
        const ushort DoneMore = 0x01, DoneError = 0x02, DoneCount = 0x10;
        const byte IntN = 0x26, BitN = 0x68, FltN = 0x6D, DateTimeN = 0x6F, NVarChar = 0xE7, NChar = 0xEF, BigVarChar = 0xA7, BigChar = 0xAF;
        /// <summary>
        /// Replies are split at this size whatever packet size the login asked for. No packet-size
        /// ENVCHANGE is sent, unlike SQL Server.
        /// </summary>
        const int PacketSize = 4096;
        static readonly DateTime Epoch = new DateTime(1900, 1, 1);
        static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

        readonly TcpClient client;
        readonly NetworkStream stream;
        readonly string connectionString;
        SqliteConnection db;

        public TdsConnection(TcpClient client, string connectionString)
        {
            this.client = client;
            this.stream = client.GetStream();
            this.connectionString = connectionString;
        }

        public void Run()
        {
            try
            {
                byte type;
                byte[] message;
                while (ReadMessage(out type, out message))
                {
                    switch (type)
                    {
                        case PreLogin: AnswerPreLogin(); break;
                        case Login7: AnswerLogin(); break;
                        case SqlBatch: AnswerBatch(message); break;
                        case Rpc: AnswerRpc(message); break;
                        // Other requests, such as an ATTENTION that cancels a running batch, end
                        // the connection here, whereas SQL Server serves them.
                        default: throw new InvalidDataException("Unsupported TDS message type " + type);
                    }
                }
            }
            catch (Exception e) when (e is IOException || e is InvalidDataException || e is SocketException)
            {
                Console.Error.WriteLine("Connection closed: " + e.Message);
            }
            finally
            {
                db?.Dispose();
                client.Close();
            }
        }

        bool ReadMessage(out byte type, out byte[] message)
        {
            var body = new MemoryStream();
            var header = new byte[8];
            type = 0;
            message = null;
            while (true)
            {
                if (!ReadExactly(header, header.Length)) return false;
                type = header[0];
                var data = new byte[((header[2] << 8) | header[3]) - 8];
                if (!ReadExactly(data, data.Length)) return false;
                body.Write(data, 0, data.Length);
                if ((header[1] & 0x01) != 0) break;
            }
            message = body.ToArray();
            return true;
        }

        bool ReadExactly(byte[] buffer, int count)
        {
            for (int read = 0; read < count;)
            {
                int n = stream.Read(buffer, read, count - read);
                if (n == 0) return false;
                read += n;
            }
            return true;
        }

        void Send(byte type, MemoryStream body)
        {
            byte[] data = body.ToArray();
            int offset = 0;
            byte packetId = 1;
            do
            {
                int length = Math.Min(PacketSize - 8, data.Length - offset);
                bool last = offset + length == data.Length;
                var packet = new byte[length + 8];
                // The SPID bytes of the header stay zero here, where SQL Server puts the session
                // id.
                packet[0] = type;
                packet[1] = (byte)(last ? 0x01 : 0x00);
                packet[2] = (byte)((length + 8) >> 8);
                packet[3] = (byte)(length + 8);
                packet[6] = packetId++;
                Array.Copy(data, offset, packet, 8, length);
                stream.Write(packet, 0, packet.Length);
                offset += length;
            } while (offset < data.Length);
        }

        void AnswerPreLogin()
        {
            // VERSION, ENCRYPTION (not supported), INSTOPT, THREADID and MARS, then their data.
            byte[][] options = { new byte[] { 16, 0, 0, 0, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[4], new byte[] { 0 } };
            var body = new MemoryStream();
            int offset = options.Length * 5 + 1;
            for (int i = 0; i < options.Length; i++)
            {
                body.Write(new byte[] { (byte)i, (byte)(offset >> 8), (byte)offset, 0, (byte)options[i].Length }, 0, 5);
                offset += options[i].Length;
            }
            body.WriteByte(0xFF);
            foreach (byte[] option in options) body.Write(option, 0, option.Length);
            Send(TabularResult, body);
        }

        void AnswerLogin()
        {
            // Any LOGIN7 is accepted without reading its user, password or database. SQL Server
            // checks the login and switches to the database that was asked for.
            db = new SqliteConnection(connectionString);
            db.Open();
            var body = new MemoryStream();
            var w = new BinaryWriter(body);
            WriteToken(w, TokenEnvChange, t =>
            {
                t.Write((byte)1);
                WriteBVarChar(t, "WHMISTraining");
                WriteBVarChar(t, "master");
            });
            WriteToken(w, TokenEnvChange, t =>
            {
                t.Write((byte)7);
                t.Write((byte)Collation.Length);
                t.Write(Collation);
                t.Write((byte)0);
            });
            WriteToken(w, TokenLoginAck, t =>
            {
                t.Write((byte)1);
                t.Write(new byte[] { 0x74, 0x00, 0x00, 0x04 });
                WriteBVarChar(t, "SQL Server stand-in");
                t.Write(new byte[] { 11, 0, 0, 0 });
            });
            WriteDone(w, TokenDone, 0, 0, 0);
            Send(TabularResult, body);
        }

        void AnswerBatch(byte[] message)
        {
            var r = new BinaryReader(new MemoryStream(message));
            SkipAllHeaders(r);
            string sql = Encoding.Unicode.GetString(r.ReadBytes(message.Length - (int)r.BaseStream.Position));
            var body = new MemoryStream();
            var w = new BinaryWriter(body);
            List<StatementResult> results = Dialect.ExecuteBatch(db, sql, null);
            WriteResults(w, results, TokenDone, true);
            if (results.Count == 0) WriteDone(w, TokenDone, 0, 0, 0);
            Send(TabularResult, body);
        }

        // Only sp_executesql is served: its statement, its parameter declarations, then the values.
        void AnswerRpc(byte[] message)
        {
            var r = new BinaryReader(new MemoryStream(message));
            SkipAllHeaders(r);
            ushort nameLength = r.ReadUInt16();
            string procedure = nameLength == 0xFFFF ? (r.ReadUInt16() == 10 ? "sp_executesql" : "?") : Encoding.Unicode.GetString(r.ReadBytes(nameLength * 2));
            r.ReadUInt16();
            var values = new List<KeyValuePair<string, object>>();
            while (r.BaseStream.Position < r.BaseStream.Length)
            {
                string name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2));
                // Parameter status flags are skipped, so output parameters never come back in a
                // RETURNVALUE token as they do from SQL Server.
                r.ReadByte();
                values.Add(new KeyValuePair<string, object>(name, ReadValue(r)));
            }
            var body = new MemoryStream();
            var w = new BinaryWriter(body);
            bool failed;
            if (!string.Equals(procedure, "sp_executesql", StringComparison.OrdinalIgnoreCase) || values.Count < 1)
            {
                // Every RPC other than sp_executesql fails here, including sp_prepare and
                // sp_execute, which SQL Server runs.
                WriteError(w, "Could not find stored procedure '" + procedure + "'.");
                failed = true;
            }
            else
            {
                var parameters = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
                for (int i = 2; i < values.Count; i++) parameters[values[i].Key] = values[i].Value;
                List<StatementResult> results = Dialect.ExecuteBatch(db, (string)values[0].Value, parameters);
                failed = WriteResults(w, results, TokenDoneInProc, false);
            }
            w.Write(TokenReturnStatus);
            w.Write(failed ? 1 : 0);
            WriteDone(w, TokenDoneProc, failed ? DoneError : (ushort)0, 0, 0);
            Send(TabularResult, body);
        }

        static void SkipAllHeaders(BinaryReader r)
        {
            uint length = r.ReadUInt32();
            r.BaseStream.Position += length - 4;
        }

        static object ReadValue(BinaryReader r)
        {
            byte type = r.ReadByte();
            switch (type)
            {
                case IntN:
                case BitN:
                case FltN:
                case DateTimeN:
                    r.ReadByte();
                    byte length = r.ReadByte();
                    if (length == 0) return null;
                    byte[] data = r.ReadBytes(length);
                    if (type == IntN) return length == 8 ? BitConverter.ToInt64(data, 0) : length == 4 ? BitConverter.ToInt32(data, 0) : length == 2 ? BitConverter.ToInt16(data, 0) : (object)(int)data[0];
                    if (type == BitN) return data[0] != 0;
                    if (type == FltN) return length == 8 ? BitConverter.ToDouble(data, 0) : BitConverter.ToSingle(data, 0);
                    if (length == 4) return Epoch.AddDays(BitConverter.ToUInt16(data, 0)).AddMinutes(BitConverter.ToUInt16(data, 2));
                    return Epoch.AddDays(BitConverter.ToInt32(data, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(data, 4) * 10 / 3.0));
                case NVarChar:
                case NChar:
                case BigVarChar:
                case BigChar:
                    ushort maxLength = r.ReadUInt16();
                    r.ReadBytes(Collation.Length);
                    byte[] text = maxLength == 0xFFFF ? ReadPartlyLengthPrefixed(r) : ReadUShortPrefixed(r);
                    if (text == null) return null;
                    return type == NVarChar || type == NChar ? Encoding.Unicode.GetString(text) : Encoding.UTF8.GetString(text);
                default:
                    // Parameters of other types, such as decimal, uniqueidentifier, varbinary or
                    // datetime2, drop the connection here, while SQL Server accepts them.
                    throw new InvalidDataException("Unsupported parameter type 0x" + type.ToString("X2"));
            }
        }

        static byte[] ReadUShortPrefixed(BinaryReader r)
        {
            ushort length = r.ReadUInt16();
            return length == 0xFFFF ? null : r.ReadBytes(length);
        }

        static byte[] ReadPartlyLengthPrefixed(BinaryReader r)
        {
            if (r.ReadUInt64() == ulong.MaxValue) return null;
            var data = new MemoryStream();
            for (uint chunk = r.ReadUInt32(); chunk != 0; chunk = r.ReadUInt32())
            {
                data.Write(r.ReadBytes((int)chunk), 0, (int)chunk);
            }
            return data.ToArray();
        }

        // Returns whether a statement failed.
        static bool WriteResults(BinaryWriter w, List<StatementResult> results, byte doneToken, bool lastIsFinal)
        {
            for (int i = 0; i < results.Count; i++)
            {
                StatementResult result = results[i];
                ushort more = lastIsFinal && i == results.Count - 1 ? (ushort)0 : DoneMore;
                if (result.Error != null)
                {
                    WriteError(w, result.Error);
                    WriteDone(w, doneToken, (ushort)(more | DoneError), 0, 0);
                    return true;
                }
                if (result.Columns != null)
                {
                    WriteColumns(w, result.Columns);
                    foreach (object[] row in result.Rows) WriteRow(w, result.Columns, row);
                }
                WriteDone(w, doneToken, (ushort)(more | (result.Count >= 0 ? DoneCount : 0)), result.Command, Math.Max(result.Count, 0));
            }
            return false;
        }

        static void WriteColumns(BinaryWriter w, List<Column> columns)
        {
            w.Write(TokenColMetadata);
            w.Write((ushort)columns.Count);
            foreach (Column column in columns)
            {
                // Every column is flagged nullable, where SQL Server reports each column's real
                // nullability.
                w.Write(0u);
                w.Write((ushort)0x0001);
                switch (column.Kind)
                {
                    case ColumnKind.Int: w.Write(IntN); w.Write((byte)4); break;
                    case ColumnKind.SmallDateTime: w.Write(DateTimeN); w.Write((byte)4); break;
                    case ColumnKind.DateTime: w.Write(DateTimeN); w.Write((byte)8); break;
                    default: w.Write(NVarChar); w.Write((ushort)(column.MaxChars * 2)); w.Write(Collation); break;
                }
                WriteBVarChar(w, column.Name);
            }
        }

        static void WriteRow(BinaryWriter w, List<Column> columns, object[] row)
        {
            w.Write(TokenRow);
            for (int i = 0; i < columns.Count; i++)
            {
                object value = row[i];
                switch (columns[i].Kind)
                {
                    case ColumnKind.NVarChar:
                        if (value == null) { w.Write((ushort)0xFFFF); break; }
                        byte[] text = Encoding.Unicode.GetBytes((string)value);
                        w.Write((ushort)text.Length);
                        w.Write(text);
                        break;
                    case ColumnKind.Int:
                        if (value == null) { w.Write((byte)0); break; }
                        w.Write((byte)4);
                        w.Write((int)value);
                        break;
                    case ColumnKind.SmallDateTime:
                        if (value == null) { w.Write((byte)0); break; }
                        TimeSpan small = (DateTime)value - Epoch;
                        w.Write((byte)4);
                        w.Write((ushort)small.Days);
                        // Seconds are cut off, whereas SQL Server rounds smalldatetime to the
                        // nearest minute.
                        w.Write((ushort)(small.Hours * 60 + small.Minutes));
                        break;
                    default:
                        if (value == null) { w.Write((byte)0); break; }
                        TimeSpan full = (DateTime)value - Epoch;
                        w.Write((byte)8);
                        w.Write(full.Days);
                        w.Write((uint)Math.Round((full - TimeSpan.FromDays(full.Days)).TotalMilliseconds * 0.3));
                        break;
                }
            }
        }

        static void WriteError(BinaryWriter w, string text)
        {
            WriteToken(w, TokenError, t =>
            {
                t.Write(50000);
                t.Write((byte)1);
                t.Write((byte)16);
                t.Write((ushort)text.Length);
                t.Write(Encoding.Unicode.GetBytes(text));
                WriteBVarChar(t, "localhost");
                WriteBVarChar(t, "");
                t.Write(1);
            });
        }

        static void WriteDone(BinaryWriter w, byte token, ushort status, ushort command, long count)
        {
            w.Write(token);
            w.Write(status);
            w.Write(command);
            w.Write(count);
        }

        // A token with a two-byte length before its data.
        static void WriteToken(BinaryWriter w, byte token, Action<BinaryWriter> write)
        {
            var data = new MemoryStream();
            write(new BinaryWriter(data));
            w.Write(token);
            w.Write((ushort)data.Length);
            w.Write(data.ToArray());
        }

        static void WriteBVarChar(BinaryWriter w, string text)
        {
            w.Write((byte)text.Length);
            w.Write(Encoding.Unicode.GetBytes(text));
        }
    }
}
