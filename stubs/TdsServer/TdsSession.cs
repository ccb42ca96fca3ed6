// Stand-in for SQL Server: one client connection. It answers the TDS messages that Mono's
// System.Data.SqlClient sends (pre-login without encryption, login, SQL batches, RPC calls,
// transactions, bulk load) by running their SQL on its own MariaDB connection.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using MySqlConnector;

namespace TdsServer
{
    public class TdsSession
    {
        const byte DoneToken = 0xFD, DoneProcToken = 0xFE, DoneInProcToken = 0xFF;
        const ushort DoneMore = 0x01, DoneError = 0x02, DoneCount = 0x10, DoneAttn = 0x20;
        const ushort CmdSelect = 0xC1, CmdInsert = 0xC3;

        static readonly Regex BulkMetadataQuery = new Regex(@"^\s*select @@trancount;\s*SET FMTONLY ON select \* from (.+?) SET FMTONLY OFF\s*;?\s*exec .*sp_tablecollations_\d+ N'(.*)'\s*$", RegexOptions.IgnoreCase | RegexOptions.Singleline);
        static readonly Regex InsertBulk = new Regex(@"^\s*insert bulk\s+(.+?)\s*\(", RegexOptions.IgnoreCase | RegexOptions.Singleline);
        static readonly Regex InsertInto = new Regex(@"\binsert\s+into\s+([\w\[\]\.""`]+)", RegexOptions.IgnoreCase);
        static readonly Regex DuplicateEntry = new Regex(@"Duplicate entry '(.*)' for key '(.*)'");

        readonly TcpClient client;
        readonly Stream stream;
        readonly string mariadb;
        MySqlConnection db;
        string database;
        int packetSize = 4096;
        byte packetId;
        bool inTran;
        long tranId;
        string bulkTable;
        Dictionary<string, string> tables;

        public TdsSession(TcpClient client, string mariadb)
        {
            this.client = client;
            this.stream = client.GetStream();
            this.mariadb = mariadb;
        }

        public void Run()
        {
            try
            {
                while (ReadMessage(out byte type, out byte status) is byte[] msg)
                {
                    if ((status & 0x08) != 0) ResetConnection();
                    var r = new BinaryReader(new MemoryStream(msg), Encoding.Unicode);
                    var w = new TokenWriter();
                    switch (type)
                    {
                        case 0x12: PreLogin(w); break;
                        case 0x10: if (!Login(r, w)) { Send(w); return; } break;
                        case 0x01: SkipHeaders(r); Batch(Encoding.Unicode.GetString(r.ReadBytes(msg.Length - (int)r.BaseStream.Position)), w); break;
                        case 0x03: SkipHeaders(r); Rpc(r, w); break;
                        case 0x0E: SkipHeaders(r); Transaction(r, w); break;
                        case 0x07: BulkLoad(r, w); break;
                        case 0x06: w.Done(DoneToken, DoneAttn, 0, 0); break;
                        default: throw new InvalidDataException("TDS message type " + type);
                    }
                    Send(w);
                }
            }
            catch (Exception e) when (e is IOException || e is EndOfStreamException || e is SocketException) { }
            catch (Exception e) { Console.Error.WriteLine(e); }
            finally
            {
                db?.Dispose();
                client.Close();
            }
        }

        byte[] ReadMessage(out byte type, out byte status)
        {
            var body = new MemoryStream();
            var header = new byte[8];
            type = status = 0;
            do
            {
                if (!ReadFull(header)) return null;
                type = header[0];
                status = (byte)(status | header[1] & 0x18 | header[1] & 0x01);
                var data = new byte[(header[2] << 8 | header[3]) - 8];
                if (!ReadFull(data)) return null;
                body.Write(data);
            } while ((header[1] & 0x01) == 0);
            return body.ToArray();
        }

        bool ReadFull(byte[] buffer)
        {
            int read = 0;
            while (read < buffer.Length)
            {
                int n = stream.Read(buffer, read, buffer.Length - read);
                if (n == 0) return false;
                read += n;
            }
            return true;
        }

        void Send(TokenWriter w)
        {
            byte[] data = w.ToArray();
            int max = packetSize - 8, offset = 0;
            do
            {
                int n = Math.Min(max, data.Length - offset);
                bool last = offset + n >= data.Length;
                var packet = new byte[n + 8];
                packet[0] = 0x04;
                packet[1] = (byte)(last ? 1 : 0);
                packet[2] = (byte)((n + 8) >> 8);
                packet[3] = (byte)(n + 8);
                packet[5] = 0x33;
                packet[6] = ++packetId;
                Array.Copy(data, offset, packet, 8, n);
                stream.Write(packet);
                offset += n;
            } while (offset < data.Length);
        }

        static void SkipHeaders(BinaryReader r)
        {
            uint total = r.ReadUInt32();
            r.BaseStream.Position += total - 4;
        }

        void PreLogin(TokenWriter w)
        {
            // VERSION, ENCRYPTION (2: not supported, so nothing is encrypted), INSTOPT, THREADID, MARS (off).
            byte[][] options = { new byte[] { 11, 0, 0, 0, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[0], new byte[] { 0 } };
            int offset = options.Length * 5 + 1;
            for (int i = 0; i < options.Length; i++)
            {
                w.W.Write((byte)i);
                w.W.Write((byte)(offset >> 8)); w.W.Write((byte)offset);
                w.W.Write((byte)(options[i].Length >> 8)); w.W.Write((byte)options[i].Length);
                offset += options[i].Length;
            }
            w.W.Write((byte)0xFF);
            foreach (var o in options) w.W.Write(o);
        }

        bool Login(BinaryReader r, TokenWriter w)
        {
            byte[] m = ((MemoryStream)r.BaseStream).ToArray();
            string Field(int at, bool password = false)
            {
                int off = BitConverter.ToUInt16(m, at), len = BitConverter.ToUInt16(m, at + 2) * 2;
                var b = m.Skip(off).Take(len).ToArray();
                if (password) for (int i = 0; i < b.Length; i++) { int x = b[i] ^ 0xA5; b[i] = (byte)((x << 4 | x >> 4) & 0xFF); }
                return Encoding.Unicode.GetString(b);
            }
            packetSize = Math.Clamp((int)BitConverter.ToUInt32(m, 8), 512, 32767);
            string user = Field(40), password = Field(44, true);
            database = Field(68);
            var csb = new MySqlConnectionStringBuilder(mariadb)
            {
                UserID = user, Password = password, Database = database, Pooling = false, AllowUserVariables = true,
                GuidFormat = MySqlGuidFormat.None, ConvertZeroDateTime = true, UseAffectedRows = false
            };
            try
            {
                db = new MySqlConnection(csb.ConnectionString);
                db.Open();
                Exec("SET SESSION sql_mode='MSSQL,STRICT_TRANS_TABLES', SESSION group_concat_max_len=1048576");
                database = db.Database ?? "";
            }
            catch (MySqlException e)
            {
                w.Error(18456, 14, $"Login failed for user '{user}'. {e.Message}");
                w.Done(DoneToken, DoneError, 0, 0);
                return false;
            }
            w.EnvChange(1, database, "master");
            w.EnvChangeBytes(7, TdsTypes.Collation, new byte[0]);
            w.EnvChange(2, "us_english", "");
            // LOGINACK: SQL interface, TDS 7.4, program name and version.
            var ack = new MemoryStream();
            var a = new BinaryWriter(ack);
            a.Write((byte)1); a.Write(new byte[] { 0x74, 0, 0, 4 });
            a.Write((byte)"TdsServer".Length); a.Write(Encoding.Unicode.GetBytes("TdsServer"));
            a.Write(new byte[] { 11, 0, 0, 0 });
            w.W.Write((byte)0xAD); w.W.Write((ushort)ack.Length); w.W.Write(ack.ToArray());
            w.EnvChange(4, packetSize.ToString(), "4096");
            w.Done(DoneToken, 0, 0, 0);
            return true;
        }

        void ResetConnection()
        {
            if (inTran) { Exec("ROLLBACK"); inTran = false; }
            if (db != null && !string.IsNullOrEmpty(database)) db.ChangeDatabase(database);
        }

        void Exec(string sql)
        {
            using var cmd = new MySqlCommand(sql, db);
            cmd.ExecuteNonQuery();
        }

        void Batch(string sql, TokenWriter w)
        {
            var bulkQuery = BulkMetadataQuery.Match(sql);
            var insertBulk = InsertBulk.Match(sql);
            if (bulkQuery.Success) BulkMetadata(SqlTranslator.ObjectName(bulkQuery.Groups[1].Value), w);
            else if (insertBulk.Success) bulkTable = SqlTranslator.ObjectName(insertBulk.Groups[1].Value);
            else Run(sql, new List<MySqlParameter>(), DoneToken, w);
            w.Done(DoneToken, 0, 0, 0);
        }

        /// <summary>Runs the SQL and writes its results: one DONE per result set, and one with the rows changed.</summary>
        void Run(string sql, List<MySqlParameter> parameters, byte done, TokenWriter w)
        {
            string translated = SqlTranslator.Translate(sql, inTran ? 1 : 0);
            try
            {
                translated = SqlTranslator.TableCase(translated, Tables(translated));
                using var cmd = new MySqlCommand(translated, db) { CommandTimeout = 0 };
                cmd.Parameters.AddRange(parameters.ToArray());
                using var rd = cmd.ExecuteReader();
                int counted = 0;
                bool anyResult = false;
                do
                {
                    if (rd.FieldCount == 0) continue;
                    if (rd.RecordsAffected > counted) { w.Done(done, DoneMore | DoneCount, CmdInsert, rd.RecordsAffected - counted); counted = rd.RecordsAffected; }
                    var cols = rd.GetColumnSchema().Select(TdsTypes.FromDbColumn).ToList();
                    w.ColMetadata(cols);
                    long rows = 0;
                    var values = new object[cols.Count];
                    while (rd.Read())
                    {
                        rd.GetValues(values);
                        w.Row(cols, values);
                        rows++;
                    }
                    w.Done(done, DoneMore | DoneCount, CmdSelect, rows);
                    anyResult = true;
                } while (rd.NextResult());
                rd.Close();
                if (rd.RecordsAffected > counted || (!anyResult && rd.RecordsAffected >= 0))
                    w.Done(done, DoneMore | DoneCount, CmdInsert, rd.RecordsAffected - counted);
            }
            catch (MySqlException e)
            {
                Error(e, InsertInto.Match(translated) is var m && m.Success ? SqlTranslator.ObjectName(m.Groups[1].Value) : "", w);
                w.Done(done, DoneMore | DoneError, 0, 0);
            }
        }

        /// <summary>The database's tables by name in any case, read again when the SQL names one not known yet.</summary>
        Dictionary<string, string> Tables(string sql)
        {
            if (tables != null && SqlTranslator.TableNames(sql).All(tables.ContainsKey)) return tables;
            tables = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            using var cmd = new MySqlCommand("SELECT TABLE_NAME FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE()", db);
            using var rd = cmd.ExecuteReader();
            while (rd.Read()) tables[rd.GetString(0)] = rd.GetString(0);
            return tables;
        }

        /// <summary>MariaDB's error, worded as SQL Server words it where the program reads the text.</summary>
        static void Error(MySqlException e, string table, TokenWriter w)
        {
            var dup = DuplicateEntry.Match(e.Message);
            if (e.Number == 1062 && dup.Success && dup.Groups[2].Value == "PRIMARY")
                w.Error(2627, 14, $"Violation of PRIMARY KEY constraint 'PK_{table}'. Cannot insert duplicate key in object 'dbo.{table}'. The duplicate key value is ({dup.Groups[1].Value}).");
            else if (e.Number == 1062 && dup.Success)
                w.Error(2601, 14, $"Cannot insert duplicate key row in object 'dbo.{table}' with unique index '{dup.Groups[2].Value}'. The duplicate key value is ({dup.Groups[1].Value}).");
            else
                w.Error(e.Number, 16, e.Message);
        }

        void Rpc(BinaryReader r, TokenWriter w)
        {
            int nameLen = r.ReadUInt16();
            string proc = nameLen == 0xFFFF ? (r.ReadUInt16() == 10 ? "sp_executesql" : "?") : Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2));
            r.ReadUInt16(); // option flags
            var args = new List<(string Name, object Value)>();
            while (r.BaseStream.Position < r.BaseStream.Length)
            {
                string name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2));
                r.ReadByte(); // status flags
                var type = TdsTypes.ReadTypeInfo(r, false);
                args.Add((name, TdsTypes.ReadValue(r, type)));
            }
            try
            {
                if (proc == "sp_executesql")
                {
                    var ps = args.Skip(2).Select(a => new MySqlParameter(a.Name, a.Value)).ToList();
                    Run((string)args[0].Value, ps, DoneInProcToken, w);
                }
                else
                {
                    // A stored procedure by name: MariaDB's CALL takes the arguments in the procedure's own order.
                    string name = SqlTranslator.ObjectName(proc);
                    var order = new List<string>();
                    using (var cmd = new MySqlCommand("SELECT PARAMETER_NAME FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA=DATABASE() AND SPECIFIC_NAME=@n AND ROUTINE_TYPE='PROCEDURE' ORDER BY ORDINAL_POSITION", db))
                    {
                        cmd.Parameters.AddWithValue("@n", name);
                        using var rd = cmd.ExecuteReader();
                        while (rd.Read()) order.Add(rd.GetString(0));
                    }
                    var ps = order.Select((p, i) => new MySqlParameter("@p" + i, args.FirstOrDefault(a => a.Name.TrimStart('@').Equals(p.TrimStart('@'), StringComparison.OrdinalIgnoreCase)).Value ?? DBNull.Value)).ToList();
                    Run($"CALL `{name}`({string.Join(", ", ps.Select(p => p.ParameterName))})", ps, DoneInProcToken, w);
                }
            }
            catch (Exception e) when (!(e is IOException))
            {
                w.Error(50000, 16, e.Message);
                w.Done(DoneInProcToken, DoneMore | DoneError, 0, 0);
            }
            w.W.Write((byte)0x79); w.W.Write(0); // RETURNSTATUS 0
            w.Done(DoneProcToken, 0, 0, 0);
        }

        void Transaction(BinaryReader r, TokenWriter w)
        {
            ushort request = r.ReadUInt16();
            string Name() => Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2));
            void Begin(byte isolation)
            {
                string[] levels = { null, "READ UNCOMMITTED", "READ COMMITTED", "REPEATABLE READ", "SERIALIZABLE", "REPEATABLE READ" };
                if (isolation > 0 && isolation < levels.Length) Exec("SET TRANSACTION ISOLATION LEVEL " + levels[isolation]);
                Exec("START TRANSACTION");
                inTran = true;
                w.EnvChangeBytes(8, BitConverter.GetBytes(++tranId), new byte[0]);
            }
            try
            {
                switch (request)
                {
                    case 5: // begin
                        byte isolation = r.ReadByte();
                        Name();
                        Begin(isolation);
                        break;
                    case 7: // commit
                    case 8: // rollback
                        string name = Name();
                        if (request == 8 && name.Length > 0) { Exec($"ROLLBACK TO SAVEPOINT `{name}`"); break; }
                        Exec(request == 7 ? "COMMIT" : "ROLLBACK");
                        inTran = false;
                        w.EnvChangeBytes(request == 7 ? (byte)9 : (byte)10, new byte[0], BitConverter.GetBytes(tranId));
                        if (r.BaseStream.Position < r.BaseStream.Length && (r.ReadByte() & 1) != 0) { byte iso = r.ReadByte(); Name(); Begin(iso); }
                        break;
                    case 9: // save
                        Exec($"SAVEPOINT `{Name()}`");
                        break;
                    default:
                        w.Error(50000, 16, "Transaction request " + request + " is not supported by this stand-in");
                        w.Done(DoneToken, DoneError, 0, 0);
                        return;
                }
            }
            catch (MySqlException e)
            {
                Error(e, "", w);
                w.Done(DoneToken, DoneError, 0, 0);
                return;
            }
            w.Done(DoneToken, 0, 0, 0);
        }

        /// <summary>What SqlBulkCopy asks first: @@trancount, the table's columns, and their collations.</summary>
        void BulkMetadata(string table, TokenWriter w)
        {
            w.ColMetadata(new List<TdsColumn> { TdsTypes.IntColumn("") });
            w.Row(new List<TdsColumn> { TdsTypes.IntColumn("") }, new object[] { inTran ? 1 : 0 });
            w.Done(DoneToken, DoneMore | DoneCount, CmdSelect, 1);
            List<TdsColumn> cols;
            try
            {
                using var cmd = new MySqlCommand($"SELECT * FROM `{table}` LIMIT 0", db);
                using var rd = cmd.ExecuteReader();
                cols = rd.GetColumnSchema().Select(TdsTypes.FromDbColumn).ToList();
            }
            catch (MySqlException e)
            {
                Error(e, table, w);
                w.Done(DoneToken, DoneMore | DoneError, 0, 0);
                return;
            }
            w.ColMetadata(cols);
            w.Done(DoneToken, DoneMore | DoneCount, CmdSelect, 0);
            var collationCols = new List<TdsColumn> { TdsTypes.IntColumn("colid"), TdsTypes.TextColumn("name", 128), new TdsColumn { Name = "tds_collation_100", Type = TdsTypes.BigVarBinary, Length = 5 }, TdsTypes.TextColumn("collation_100", 128) };
            w.ColMetadata(collationCols);
            for (int i = 0; i < cols.Count; i++)
                w.Row(collationCols, new object[] { i + 1, cols[i].Name, null, null });
            w.Done(DoneToken, DoneMore | DoneCount, CmdSelect, cols.Count);
        }

        /// <summary>The rows of an "insert bulk": all are inserted, or none when one fails.</summary>
        void BulkLoad(BinaryReader r, TokenWriter w)
        {
            var cols = new List<TdsColumn>();
            var rows = new List<object[]>();
            for (byte token = r.ReadByte(); token != DoneToken; token = r.ReadByte())
            {
                if (token == 0x81)
                {
                    int count = r.ReadUInt16();
                    for (int i = 0; i < count; i++)
                    {
                        r.ReadUInt32(); r.ReadUInt16(); // user type, flags
                        var c = TdsTypes.ReadTypeInfo(r, true);
                        c.Name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2));
                        cols.Add(c);
                    }
                }
                else if (token == 0xD1) rows.Add(cols.Select(c => TdsTypes.ReadValue(r, c)).ToArray());
                else throw new InvalidDataException("bulk load token " + token);
            }
            string table = bulkTable;
            bool own = !inTran;
            try
            {
                Exec(own ? "START TRANSACTION" : "SAVEPOINT tds_bulk");
                string names = string.Join(", ", cols.Select(c => $"`{c.Name}`"));
                for (int start = 0; start < rows.Count; start += 200)
                {
                    var chunk = rows.Skip(start).Take(200).ToList();
                    using var cmd = new MySqlCommand { Connection = db };
                    var values = chunk.Select((row, i) => "(" + string.Join(", ", row.Select((v, j) =>
                    {
                        cmd.Parameters.AddWithValue($"@b{i}_{j}", v);
                        return $"@b{i}_{j}";
                    })) + ")");
                    cmd.CommandText = $"INSERT INTO `{table}` ({names}) VALUES {string.Join(", ", values)}";
                    cmd.ExecuteNonQuery();
                }
                if (own) Exec("COMMIT");
                w.Done(DoneToken, DoneCount, 0xF0, rows.Count);
            }
            catch (MySqlException e)
            {
                Exec(own ? "ROLLBACK" : "ROLLBACK TO SAVEPOINT tds_bulk");
                Error(e, table, w);
                w.Done(DoneToken, DoneError, 0, 0);
            }
        }
    }

    /// <summary>Builds the tokens of one response.</summary>
    public class TokenWriter
    {
        readonly MemoryStream ms = new MemoryStream();
        public readonly BinaryWriter W;

        public TokenWriter() { W = new BinaryWriter(ms); }

        public byte[] ToArray() => ms.ToArray();

        public void Done(byte token, ushort status, ushort cmd, long count)
        {
            W.Write(token); W.Write(status); W.Write(cmd); W.Write(count);
        }

        public void Error(int number, byte severity, string message)
        {
            var b = new MemoryStream();
            var e = new BinaryWriter(b);
            e.Write(number); e.Write((byte)1); e.Write(severity);
            e.Write((ushort)message.Length); e.Write(Encoding.Unicode.GetBytes(message));
            e.Write((byte)"TdsServer".Length); e.Write(Encoding.Unicode.GetBytes("TdsServer"));
            e.Write((byte)0); e.Write(1);
            W.Write((byte)0xAA); W.Write((ushort)b.Length); W.Write(b.ToArray());
        }

        public void EnvChange(byte type, string newValue, string oldValue)
        {
            W.Write((byte)0xE3); W.Write((ushort)(3 + 2 * (newValue.Length + oldValue.Length))); W.Write(type);
            W.Write((byte)newValue.Length); W.Write(Encoding.Unicode.GetBytes(newValue));
            W.Write((byte)oldValue.Length); W.Write(Encoding.Unicode.GetBytes(oldValue));
        }

        public void EnvChangeBytes(byte type, byte[] newValue, byte[] oldValue)
        {
            W.Write((byte)0xE3); W.Write((ushort)(3 + newValue.Length + oldValue.Length)); W.Write(type);
            W.Write((byte)newValue.Length); W.Write(newValue);
            W.Write((byte)oldValue.Length); W.Write(oldValue);
        }

        public void ColMetadata(List<TdsColumn> cols)
        {
            W.Write((byte)0x81); W.Write((ushort)cols.Count);
            foreach (var c in cols)
            {
                W.Write(0u);
                W.Write((ushort)0x09); // nullable, updatable: the client then reads every value with its length, as written here
                TdsTypes.WriteTypeInfo(W, c);
                W.Write((byte)c.Name.Length); W.Write(Encoding.Unicode.GetBytes(c.Name));
            }
        }

        public void Row(List<TdsColumn> cols, object[] values)
        {
            W.Write((byte)0xD1);
            for (int i = 0; i < cols.Count; i++) TdsTypes.WriteValue(W, cols[i], values[i]);
        }
    }
}
