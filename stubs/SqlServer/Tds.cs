// Stand-in for Microsoft SQL Server: the TDS 7.x wire format (MS-TDS) as far as Mono's System.Data.SqlClient
// uses it: packets, the data types of parameters and result columns, and the tokens of a response.
using System.Buffers.Binary;
using System.Numerics;
using System.Text;

namespace SqlServerStandIn;

/// <summary>One parameter of an RPC request. IsText marks character types, whatever the value.</summary>
sealed record Param(string Name, object Value, bool IsText);

/// <summary>Reads the payload of one request message.</summary>
sealed class TdsReader
{
    static readonly DateTime Epoch1900 = new DateTime(1900, 1, 1);
    static readonly Encoding Ansi = Encoding.GetEncoding(1252);
    readonly byte[] b;
    int pos;

    public TdsReader(byte[] data) { b = data; }
    public bool End => pos >= b.Length;
    public int Position { get => pos; set => pos = value; }
    public byte Byte() => b[pos++];
    public byte Peek() => b[pos];
    public ushort UShort() { var v = BinaryPrimitives.ReadUInt16LittleEndian(b.AsSpan(pos)); pos += 2; return v; }
    public int Int() { var v = BinaryPrimitives.ReadInt32LittleEndian(b.AsSpan(pos)); pos += 4; return v; }
    public long Long() { var v = BinaryPrimitives.ReadInt64LittleEndian(b.AsSpan(pos)); pos += 8; return v; }
    public byte[] Bytes(int n) { var v = b.AsSpan(pos, n).ToArray(); pos += n; return v; }
    public string Ucs2(int chars) { var s = Encoding.Unicode.GetString(b, pos, chars * 2); pos += chars * 2; return s; }
    public string Rest() => Encoding.Unicode.GetString(b, pos, b.Length - pos);
    public void SkipAllHeaders() { int len = Int(); pos += len - 4; }

    /// <summary>A parameter: B_VARCHAR name, status flags, TYPE_INFO and value.</summary>
    public Param ReadParam()
    {
        string name = Ucs2(Byte());
        Byte(); // status flags: no output parameters are used
        object value = ReadValue(out bool text);
        return new Param(name, value, text);
    }

    object ReadValue(out bool text)
    {
        text = false;
        byte type = Byte();
        switch (type)
        {
            case 0x1F: return DBNull.Value;
            case 0x30: return (short)Byte();
            case 0x32: return Byte() != 0;
            case 0x34: return (short)UShort();
            case 0x38: return Int();
            case 0x7F: return Long();
            case 0x3B: return (double)BitConverter.Int32BitsToSingle(Int());
            case 0x3E: return BitConverter.Int64BitsToDouble(Long());
            case 0x3C: return Money8();
            case 0x7A: return Int() / 10000m;
            case 0x3D: return DateTime8();
            case 0x3A: return Epoch1900.AddDays(UShort()).AddMinutes(UShort());
            case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24:
            {
                Byte(); // maximal length
                int len = Byte();
                if (len == 0) return DBNull.Value;
                return (type, len) switch
                {
                    (0x26, 1) => (short)Byte(), (0x26, 2) => (short)UShort(), (0x26, 4) => Int(), (0x26, _) => Long(),
                    (0x68, _) => Byte() != 0,
                    (0x6D, 4) => (double)BitConverter.Int32BitsToSingle(Int()), (0x6D, _) => BitConverter.Int64BitsToDouble(Long()),
                    (0x6E, 4) => Int() / 10000m, (0x6E, _) => Money8(),
                    (0x6F, 4) => Epoch1900.AddDays(UShort()).AddMinutes(UShort()), (0x6F, _) => DateTime8(),
                    _ => new Guid(Bytes(16)),
                };
            }
            case 0x6A: case 0x6C:
            {
                Byte(); Byte(); // maximal length, precision
                int scale = Byte(), len = Byte();
                if (len == 0) return DBNull.Value;
                bool positive = Byte() == 1;
                var magnitude = new BigInteger(Bytes(len - 1), isUnsigned: true);
                decimal d = (decimal)magnitude / (decimal)BigInteger.Pow(10, scale);
                return positive ? d : -d;
            }
            case 0x28:
                return Byte() == 0 ? DBNull.Value : DateTime.MinValue.AddDays(Int3());
            case 0x2A:
            {
                int scale = Byte(), len = Byte();
                if (len == 0) return DBNull.Value;
                long units = 0;
                for (int i = 0; i < len - 3; i++) units |= (long)Byte() << (8 * i);
                return DateTime.MinValue.AddTicks(units * (long)Math.Pow(10, 7 - scale)).AddDays(Int3());
            }
            case 0xA7: case 0xAF: case 0xE7: case 0xEF: case 0xA5: case 0xAD:
            {
                int max = UShort();
                text = type != 0xA5 && type != 0xAD;
                if (text) Bytes(5); // collation
                byte[] data = max == 0xFFFF ? Plp() : Short();
                if (data == null) return DBNull.Value;
                if (!text) return data;
                return type >= 0xE7 ? Encoding.Unicode.GetString(data) : Ansi.GetString(data);
            }
            case 0x22: case 0x23: case 0x63:
            {
                Int(); // maximal length
                text = type != 0x22;
                if (text) Bytes(5);
                int len = Int();
                if (len == -1) return DBNull.Value;
                byte[] data = Bytes(len);
                return type == 0x22 ? data : type == 0x63 ? Encoding.Unicode.GetString(data) : Ansi.GetString(data);
            }
            default:
                // Parameter types with no case here, such as time (0x29), datetimeoffset (0x2B)
                // and xml (0xF1), make this stub throw NotSupportedException, while SQL Server
                // accepts them as RPC parameters.
                throw new NotSupportedException($"parameter type 0x{type:X2}");
        }
    }

    int Int3() { int v = b[pos] | b[pos + 1] << 8 | b[pos + 2] << 16; pos += 3; return v; }
    decimal Money8() { long hi = Int(); long lo = (uint)Int(); return (hi << 32 | lo) / 10000m; }
    DateTime DateTime8() { int days = Int(); int ticks = Int(); return Epoch1900.AddDays(days).AddTicks((long)Math.Round(ticks * 10000000.0 / 300)); }
    byte[] Short() { int len = UShort(); return len == 0xFFFF ? null : Bytes(len); }

    byte[] Plp()
    {
        if (Long() == -1) return null;
        var data = new MemoryStream();
        for (int chunk; (chunk = Int()) != 0;) data.Write(Bytes(chunk));
        return data.ToArray();
    }
}

/// <summary>The SQL Server type a result column is sent as.</summary>
enum Kind { SmallInt, Int, BigInt, Bit, Real, Float, Decimal, Money, DateTime, NVarChar, VarBinary, Guid }

sealed record Column(string Name, Kind Kind, byte Scale = 0, bool Max = false);

/// <summary>Builds a response message from tokens and sends it in packets.</summary>
sealed class TdsWriter
{
    public const ushort DoneMore = 0x01, DoneError = 0x02, DoneCount = 0x10, DoneAttn = 0x20;
    public const ushort CmdSelect = 0xC1, CmdInsert = 0xC3, CmdDelete = 0xC4, CmdUpdate = 0xC5, CmdExecute = 0xE0;
    // SQL_Latin1_General_CP1_CI_AS
    public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
    static readonly DateTime Epoch1900 = new DateTime(1900, 1, 1);
    readonly MemoryStream ms = new MemoryStream();

    public void Byte(byte v) => ms.WriteByte(v);
    public void UShort(int v) { Span<byte> s = stackalloc byte[2]; BinaryPrimitives.WriteUInt16LittleEndian(s, (ushort)v); ms.Write(s); }
    public void Int(int v) { Span<byte> s = stackalloc byte[4]; BinaryPrimitives.WriteInt32LittleEndian(s, v); ms.Write(s); }
    public void Long(long v) { Span<byte> s = stackalloc byte[8]; BinaryPrimitives.WriteInt64LittleEndian(s, v); ms.Write(s); }
    public void Bytes(byte[] v) => ms.Write(v);
    public void BVarChar(string s) { Byte((byte)s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
    public void UsVarChar(string s) { UShort(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

    /// <summary>A token that starts with its ushort length: writes the body and fills the length in.</summary>
    public void Token(byte token, Action body)
    {
        Byte(token);
        long at = ms.Position;
        UShort(0);
        body();
        long end = ms.Position;
        ms.Position = at;
        UShort((int)(end - at - 2));
        ms.Position = end;
    }

    public void EnvChange(byte type, string newValue, string oldValue) =>
        Token(0xE3, () => { Byte(type); BVarChar(newValue); BVarChar(oldValue); });

    public void EnvChange(byte type, byte[] newValue, byte[] oldValue) =>
        Token(0xE3, () => { Byte(type); Byte((byte)newValue.Length); Bytes(newValue); Byte((byte)oldValue.Length); Bytes(oldValue); });

    public void Done(byte token, ushort status, ushort command, long count)
    {
        Byte(token); UShort(status); UShort(command); Long(count);
    }

    public void Error(int number, byte severity, string message, string procedure) =>
        Token(0xAA, () =>
        {
            Int(number); Byte(1); Byte(severity);
            UsVarChar(message.Length > 4000 ? message[..4000] : message);
            BVarChar("127.0.0.1"); BVarChar(procedure ?? ""); Int(1);
        });

    public void ReturnStatus(int value) { Byte(0x79); Int(value); }

    /// <summary>COLMETADATA and one ROW token for each row.</summary>
    public void Rows(IList<Column> columns, IEnumerable<object[]> rows)
    {
        Byte(0x81);
        UShort(columns.Count);
        foreach (var c in columns)
        {
            // Every column goes out with user type 0 and only the nullable flag set, whatever the
            // rows hold, while SQL Server reports each column's declared nullability and its other
            // flags.
            Int(0); UShort(0x0001); // user type; flags: nullable
            switch (c.Kind)
            {
                case Kind.SmallInt: Byte(0x26); Byte(2); break;
                case Kind.Int: Byte(0x26); Byte(4); break;
                case Kind.BigInt: Byte(0x26); Byte(8); break;
                case Kind.Bit: Byte(0x68); Byte(1); break;
                case Kind.Real: Byte(0x6D); Byte(4); break;
                case Kind.Float: Byte(0x6D); Byte(8); break;
                // Decimal columns always claim precision 38 and 17-byte values here; SQL Server
                // sends the column's declared precision and a value length of 5, 9, 13 or 17 bytes
                // to match it.
                case Kind.Decimal: Byte(0x6A); Byte(17); Byte(38); Byte(c.Scale); break;
                case Kind.Money: Byte(0x6E); Byte(8); break;
                case Kind.DateTime: Byte(0x6F); Byte(8); break;
                case Kind.Guid: Byte(0x24); Byte(16); break;
                case Kind.NVarChar: Byte(0xE7); UShort(c.Max ? 0xFFFF : 8000); Bytes(Collation); break;
                case Kind.VarBinary: Byte(0xA5); UShort(c.Max ? 0xFFFF : 8000); break;
            }
            BVarChar(c.Name);
        }
        foreach (var row in rows)
        {
            Byte(0xD1);
            for (int i = 0; i < columns.Count; i++) Value(columns[i], row[i]);
        }
    }

    void Value(Column c, object v)
    {
        bool isNull = v == null || v is DBNull;
        switch (c.Kind)
        {
            case Kind.NVarChar:
            case Kind.VarBinary:
                byte[] data = isNull ? null : c.Kind == Kind.VarBinary ? (byte[])v : Encoding.Unicode.GetBytes(Text(v));
                if (!c.Max) { UShort(data == null ? 0xFFFF : data.Length); if (data != null) Bytes(data); }
                else if (data == null) Long(-1);
                else { Long(data.Length); if (data.Length > 0) { Int(data.Length); Bytes(data); } Int(0); }
                return;
        }
        if (isNull) { Byte(0); return; }
        switch (c.Kind)
        {
            case Kind.SmallInt: Byte(2); UShort(Convert.ToInt16(v)); break;
            case Kind.Int: Byte(4); Int(Convert.ToInt32(v)); break;
            case Kind.BigInt: Byte(8); Long(Convert.ToInt64(v)); break;
            case Kind.Bit: Byte(1); Byte((bool)v ? (byte)1 : (byte)0); break;
            case Kind.Real: Byte(4); Int(BitConverter.SingleToInt32Bits(Convert.ToSingle(v))); break;
            case Kind.Float: Byte(8); Long(BitConverter.DoubleToInt64Bits(Convert.ToDouble(v))); break;
            case Kind.Money:
                long money = (long)Math.Round(Convert.ToDecimal(v) * 10000m);
                Byte(8); Int((int)(money >> 32)); Int((int)money);
                break;
            case Kind.Decimal:
                decimal d = Convert.ToDecimal(v);
                var magnitude = BigInteger.Abs(Unscaled(d) * BigInteger.Pow(10, c.Scale - Scale(d)));
                Byte(17); Byte(d < 0 ? (byte)0 : (byte)1);
                var bytes = new byte[16];
                magnitude.TryWriteBytes(bytes, out _, isUnsigned: true);
                Bytes(bytes);
                break;
            case Kind.DateTime:
                var t = (DateTime)v;
                int ticks = (int)Math.Round(t.TimeOfDay.Ticks * 300.0 / 10000000);
                int days = (int)(t.Date - Epoch1900).TotalDays;
                if (ticks == 300 * 86400) { days++; ticks = 0; }
                Byte(8); Int(days); Int(ticks);
                break;
            case Kind.Guid: Byte(16); Bytes(((Guid)v).ToByteArray()); break;
        }
    }

    public static int Scale(decimal d) => (decimal.GetBits(d)[3] >> 16) & 0xFF;

    static BigInteger Unscaled(decimal d)
    {
        int[] bits = decimal.GetBits(d);
        return (new BigInteger((uint)bits[2]) << 64) | (new BigInteger((uint)bits[1]) << 32) | (uint)bits[0];
    }

    static string Text(object v) => v switch
    {
        string s => s,
        IFormattable f => f.ToString(null, System.Globalization.CultureInfo.InvariantCulture),
        _ => v.ToString(),
    };

    /// <summary>Sends the message as packets of the given type (4: tabular result).</summary>
    public void Send(Stream stream, int packetSize, byte type = 4)
    {
        byte[] data = ms.ToArray();
        int body = packetSize - 8, offset = 0;
        byte packetId = 1;
        do
        {
            int n = Math.Min(body, data.Length - offset);
            // The SPID (bytes 4 and 5) and the window byte stay zero in every packet this stub
            // sends, where SQL Server puts the session's process id in the SPID.
            var header = new byte[8];
            header[0] = type;
            header[1] = (byte)(offset + n >= data.Length ? 1 : 0);
            BinaryPrimitives.WriteUInt16BigEndian(header.AsSpan(2), (ushort)(n + 8));
            header[6] = packetId++;
            stream.Write(header);
            stream.Write(data, offset, n);
            offset += n;
        } while (offset < data.Length);
        stream.Flush();
        ms.SetLength(0);
    }
}
