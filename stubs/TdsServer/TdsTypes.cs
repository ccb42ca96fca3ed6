// Stand-in for SQL Server: the TDS data types it writes for MariaDB's result columns, and reads back
// from the values that clients send (RPC parameters and bulk load rows).
using System;
using System.Data.Common;
using System.Globalization;
using System.IO;
using System.Numerics;
using System.Text;
using MySqlConnector;

namespace TdsServer
{
    public class TdsColumn
    {
        public string Name = "";
        public byte Type;
        public int Length;
        public byte Precision;
        public byte Scale;

        public bool IsPlp => Length == 0xFFFF && (Type == TdsTypes.NVarChar || Type == TdsTypes.BigVarBinary || Type == TdsTypes.BigVarChar || Type == TdsTypes.Xml);
    }

    public static class TdsTypes
    {
        public const byte IntN = 0x26, BitN = 0x68, FltN = 0x6D, DecimalN = 0x6A, NumericN = 0x6C, DateTimeN = 0x6F, DateN = 0x28,
            NVarChar = 0xE7, NChar = 0xEF, BigVarChar = 0xA7, BigChar = 0xAF, BigVarBinary = 0xA5, BigBinary = 0xAD, Xml = 0xF1,
            MoneyN = 0x6E, Guid = 0x24, TimeN = 0x29, DateTime2N = 0x2A, DateTimeOffsetN = 0x2B, Text = 0x23, NText = 0x63, Image = 0x22;

        // SQL_Latin1_General_CP1_CI_AS
        public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
        static readonly DateTime Base1900 = new DateTime(1900, 1, 1);
        static readonly Encoding Ansi;

        static TdsTypes()
        {
            Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);
            Ansi = Encoding.GetEncoding(1252);
        }

        public static TdsColumn TextColumn(string name, int chars) => new TdsColumn { Name = name, Type = NVarChar, Length = chars > 4000 ? 0xFFFF : Math.Max(chars, 1) * 2 };
        public static TdsColumn IntColumn(string name) => new TdsColumn { Name = name, Type = IntN, Length = 4 };

        /// <summary>The SQL Server type that stands for a MariaDB result column.</summary>
        public static TdsColumn FromDbColumn(DbColumn c)
        {
            var provider = (c as MySqlDbColumn)?.ProviderType;
            // Computed values (COUNT(*), a-b) come as BIGINT from MariaDB and as int from SQL Server.
            bool computed = string.IsNullOrEmpty(c.BaseTableName) || "information_schema".Equals(c.BaseSchemaName, StringComparison.OrdinalIgnoreCase);
            var t = c.DataType ?? typeof(string);
            var col = new TdsColumn { Name = c.ColumnName ?? "" };
            if (computed && c.ColumnName == "NUMERIC_PRECISION") { col.Type = IntN; col.Length = 1; return col; }  // tinyint in SQL Server
            if (t == typeof(int) || t == typeof(ushort)) { col.Type = IntN; col.Length = 4; }
            else if (t == typeof(short) || t == typeof(sbyte)) { col.Type = IntN; col.Length = 2; }
            else if (t == typeof(byte)) { col.Type = IntN; col.Length = 1; }
            else if (t == typeof(long) || t == typeof(uint) || t == typeof(ulong)) { col.Type = IntN; col.Length = computed ? 4 : 8; }
            else if (t == typeof(bool)) { col.Type = BitN; col.Length = 1; }
            else if (t == typeof(double)) { col.Type = FltN; col.Length = 8; }
            else if (t == typeof(float)) { col.Type = FltN; col.Length = 4; }
            else if (t == typeof(decimal))
            {
                col.Type = DecimalN; col.Length = 17;
                col.Scale = (byte)Math.Min(c.NumericScale ?? 0, 28);
                col.Precision = (byte)Math.Max(Math.Min(c.NumericPrecision ?? 38, 38), Math.Max((int)col.Scale, 1));
            }
            else if (t == typeof(DateTime)) { col.Type = provider == MySqlDbType.Date || provider == MySqlDbType.Newdate ? DateN : DateTimeN; col.Length = 8; }
            else if (t == typeof(byte[])) { col.Type = BigVarBinary; col.Length = (c.ColumnSize ?? 0) is int n && n > 0 && n <= 8000 ? n : 0xFFFF; }
            else return TextColumn(col.Name, c.ColumnSize ?? 4000);
            return col;
        }

        public static void WriteTypeInfo(BinaryWriter w, TdsColumn c)
        {
            w.Write(c.Type);
            switch (c.Type)
            {
                case IntN: case BitN: case FltN: case DateTimeN: w.Write((byte)c.Length); break;
                case DecimalN: w.Write((byte)17); w.Write(c.Precision); w.Write(c.Scale); break;
                case DateN: break;
                case NVarChar: w.Write((ushort)c.Length); w.Write(Collation); break;
                case BigVarBinary: w.Write((ushort)c.Length); break;
                default: throw new NotSupportedException("type " + c.Type);
            }
        }

        public static void WriteValue(BinaryWriter w, TdsColumn c, object v)
        {
            if (v == null || v is DBNull)
            {
                if (c.IsPlp) w.Write(ulong.MaxValue);
                else if (c.Type == NVarChar || c.Type == BigVarBinary) w.Write((ushort)0xFFFF);
                else w.Write((byte)0);
                return;
            }
            switch (c.Type)
            {
                case IntN:
                    long n = v is ulong u ? (long)Math.Min(u, long.MaxValue) : Convert.ToInt64(v, CultureInfo.InvariantCulture);
                    w.Write((byte)c.Length);
                    if (c.Length == 1) w.Write((byte)Math.Clamp(n, 0, 255));
                    else if (c.Length == 2) w.Write((short)Math.Clamp(n, short.MinValue, short.MaxValue));
                    else if (c.Length == 4) w.Write((int)Math.Clamp(n, int.MinValue, int.MaxValue));
                    else w.Write(n);
                    break;
                case BitN: w.Write((byte)1); w.Write((byte)(Convert.ToBoolean(v) ? 1 : 0)); break;
                case FltN:
                    w.Write((byte)c.Length);
                    if (c.Length == 4) w.Write(Convert.ToSingle(v)); else w.Write(Convert.ToDouble(v));
                    break;
                case DecimalN:
                    decimal d = Math.Round(Convert.ToDecimal(v), c.Scale);
                    int[] bits = decimal.GetBits(d);
                    var mag = new BigInteger((uint)bits[0]) | new BigInteger((uint)bits[1]) << 32 | new BigInteger((uint)bits[2]) << 64;
                    mag *= BigInteger.Pow(10, c.Scale - ((bits[3] >> 16) & 0xFF));
                    var bytes = new byte[16];
                    var mb = mag.ToByteArray(isUnsigned: true);
                    Array.Copy(mb, bytes, Math.Min(mb.Length, 16));
                    w.Write((byte)17); w.Write((byte)(d < 0 ? 0 : 1)); w.Write(bytes);
                    break;
                case DateTimeN:
                    var dt = (DateTime)v;
                    int days = (dt.Date - Base1900).Days;
                    long ticks = (long)Math.Round(dt.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond);
                    if (ticks >= 300L * 86400) { days++; ticks = 0; }
                    w.Write((byte)8); w.Write(days); w.Write((uint)ticks);
                    break;
                case DateN:
                    int d0 = (((DateTime)v).Date - DateTime.MinValue).Days;
                    w.Write((byte)3); w.Write((byte)d0); w.Write((byte)(d0 >> 8)); w.Write((byte)(d0 >> 16));
                    break;
                case NVarChar:
                case BigVarBinary:
                    byte[] data = c.Type == BigVarBinary ? (byte[])v : Encoding.Unicode.GetBytes(v as string ?? Convert.ToString(v, CultureInfo.InvariantCulture));
                    if (c.IsPlp)
                    {
                        w.Write((ulong)data.Length);
                        if (data.Length > 0) { w.Write(data.Length); w.Write(data); }
                        w.Write(0);
                    }
                    else { w.Write((ushort)data.Length); w.Write(data); }
                    break;
            }
        }

        /// <summary>Reads a TYPE_INFO; in COLMETADATA the text types are followed by their table name.</summary>
        public static TdsColumn ReadTypeInfo(BinaryReader r, bool colMetadata)
        {
            var c = new TdsColumn { Type = r.ReadByte() };
            switch (c.Type)
            {
                case 0x1F: c.Length = 0; break;                                  // NULL
                case 0x30: case 0x32: c.Length = 1; break;                       // tinyint, bit
                case 0x34: c.Length = 2; break;                                  // smallint
                case 0x38: case 0x3A: case 0x3B: case 0x7A: c.Length = 4; break; // int, smalldatetime, real, smallmoney
                case 0x3C: case 0x3D: case 0x3E: case 0x7F: c.Length = 8; break; // money, datetime, float, bigint
                case Guid: case IntN: case BitN: case FltN: case MoneyN: case DateTimeN: c.Length = r.ReadByte(); break;
                case DecimalN: case NumericN: case 0x37: case 0x3F: c.Length = r.ReadByte(); c.Precision = r.ReadByte(); c.Scale = r.ReadByte(); break;
                case DateN: break;
                case TimeN: case DateTime2N: case DateTimeOffsetN: c.Scale = r.ReadByte(); break;
                case BigVarBinary: case BigBinary: c.Length = r.ReadUInt16(); break;
                case BigVarChar: case BigChar: case NVarChar: case NChar: c.Length = r.ReadUInt16(); r.ReadBytes(5); break;
                case Text: case NText: case Image:
                    c.Length = r.ReadInt32();
                    if (c.Type != Image) r.ReadBytes(5);
                    if (colMetadata) { int parts = r.ReadByte(); for (int i = 0; i < parts; i++) r.ReadBytes(r.ReadUInt16() * 2); }
                    break;
                case Xml:
                    c.Length = 0xFFFF;
                    if (r.ReadByte() == 1) { r.ReadBytes(r.ReadByte() * 2); r.ReadBytes(r.ReadByte() * 2); r.ReadBytes(r.ReadUInt16() * 2); }
                    break;
                default: throw new NotSupportedException($"TDS type 0x{c.Type:X2} is not supported by this stand-in");
            }
            return c;
        }

        public static object ReadValue(BinaryReader r, TdsColumn c)
        {
            switch (c.Type)
            {
                case 0x1F: return DBNull.Value;
                case 0x30: return r.ReadByte();
                case 0x32: return r.ReadByte() != 0;
                case 0x34: return r.ReadInt16();
                case 0x38: return r.ReadInt32();
                case 0x7F: return r.ReadInt64();
                case 0x3B: return r.ReadSingle();
                case 0x3E: return r.ReadDouble();
                case 0x3D: return ReadDateTime(r, 8);
                case 0x3A: return ReadDateTime(r, 4);
                case 0x3C: case 0x7A: return ReadMoney(r, c.Length);
                case Text: case NText: case Image:
                    int ptr = r.ReadByte();
                    if (ptr == 0) return DBNull.Value;
                    r.ReadBytes(ptr + 8);
                    return Decode(c, r.ReadBytes(r.ReadInt32()));
                case BigVarBinary: case BigBinary: case BigVarChar: case BigChar: case NVarChar: case NChar: case Xml:
                    if (c.IsPlp) return ReadPlp(r) is byte[] plp ? Decode(c, plp) : DBNull.Value;
                    int len = r.ReadUInt16();
                    return len == 0xFFFF ? DBNull.Value : Decode(c, r.ReadBytes(len));
            }
            int n = r.ReadByte();
            if (n == 0) return DBNull.Value;
            switch (c.Type)
            {
                case IntN: return n == 1 ? r.ReadByte() : n == 2 ? r.ReadInt16() : n == 4 ? r.ReadInt32() : (object)r.ReadInt64();
                case BitN: return r.ReadByte() != 0;
                case FltN: return n == 4 ? r.ReadSingle() : (object)r.ReadDouble();
                case MoneyN: return ReadMoney(r, n);
                case DateTimeN: return ReadDateTime(r, n);
                case Guid: return new System.Guid(r.ReadBytes(16)).ToString();
                case DecimalN: case NumericN: case 0x37: case 0x3F:
                    bool positive = r.ReadByte() == 1;
                    var mag = new BigInteger(r.ReadBytes(n - 1), isUnsigned: true);
                    var m = mag.ToByteArray(isUnsigned: true);
                    Array.Resize(ref m, Math.Max(m.Length, 12));
                    return new decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), !positive, c.Scale);
                case DateN: return ReadDate(r);
                case TimeN: return ReadTime(r, n, c.Scale);
                case DateTime2N: { var t = ReadTime(r, n - 3, c.Scale); return ReadDate(r).Add(t); }
                case DateTimeOffsetN:
                    {
                        var t = ReadTime(r, n - 5, c.Scale);
                        var utc = ReadDate(r).Add(t);
                        return utc.AddMinutes(r.ReadInt16());
                    }
            }
            throw new NotSupportedException($"TDS type 0x{c.Type:X2} is not supported by this stand-in");
        }

        static object Decode(TdsColumn c, byte[] b) =>
            c.Type == NVarChar || c.Type == NChar || c.Type == NText || c.Type == Xml ? Encoding.Unicode.GetString(b)
            : c.Type == BigVarChar || c.Type == BigChar || c.Type == Text ? Ansi.GetString(b) : (object)b;

        static byte[] ReadPlp(BinaryReader r)
        {
            ulong total = r.ReadUInt64();
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            for (int chunk = r.ReadInt32(); chunk != 0; chunk = r.ReadInt32()) ms.Write(r.ReadBytes(chunk));
            return ms.ToArray();
        }

        static DateTime ReadDateTime(BinaryReader r, int len) => len == 4
            ? Base1900.AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16())
            : Base1900.AddDays(r.ReadInt32()).AddTicks((long)Math.Round(r.ReadUInt32() * (TimeSpan.TicksPerSecond / 300.0) / TimeSpan.TicksPerMillisecond) * TimeSpan.TicksPerMillisecond);

        static decimal ReadMoney(BinaryReader r, int len) => len == 4 ? r.ReadInt32() / 10000m : ((long)r.ReadInt32() << 32 | r.ReadUInt32()) / 10000m;

        static DateTime ReadDate(BinaryReader r) => DateTime.MinValue.AddDays(r.ReadByte() | r.ReadByte() << 8 | r.ReadByte() << 16);

        static TimeSpan ReadTime(BinaryReader r, int len, int scale)
        {
            var b = new byte[8];
            r.Read(b, 0, len);
            return TimeSpan.FromTicks(BitConverter.ToInt64(b, 0) * (long)Math.Pow(10, 7 - scale));
        }
    }
}
