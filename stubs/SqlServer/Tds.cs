// Stands in for Microsoft SQL Server: the TDS tokens it answers with and the RPC parameter values it reads.
using System.Globalization;
using System.Numerics;
using System.Text;

/// <summary>
/// Builds SQL Server reply tokens (environment changes, login acknowledgement, errors, done, column
/// metadata, rows and return values) into one buffer, and reads RPC parameter values back. Columns
/// have only four kinds, so far fewer types are sent than SQL Server sends.
/// </summary>
enum ColKind { Int, Dec, Date, Text }

sealed class Col
{
    public string Name;
    public ColKind Kind;
    public byte Scale;
    public bool Wide;  // bigint: a value does not fit in int
    public bool Max;   // nvarchar(max): a value is longer than 4000 characters
}

sealed class TdsBuf
{
    // Thai_CI_AS: LCID 0x041E, ignore case/kana/width; varchar parameters then arrive in code page 874.
    public static readonly byte[] Collation = { 0x1E, 0x04, 0xD0, 0x00, 0x00 };
    static readonly DateTime Base1900 = new DateTime(1900, 1, 1);

    readonly MemoryStream ms = new MemoryStream();

    public byte[] ToArray() => ms.ToArray();
    public int Length => (int)ms.Length;
    public void U8(int v) => ms.WriteByte((byte)v);
    public void U16(int v) { U8(v); U8(v >> 8); }
    public void U16BE(int v) { U8(v >> 8); U8(v); }
    public void I32(int v) => ms.Write(BitConverter.GetBytes(v));
    public void I64(long v) => ms.Write(BitConverter.GetBytes(v));
    public void Bytes(byte[] b) => ms.Write(b);
    public void BVarChar(string s) { U8(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
    public void UsVarChar(string s) { U16(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

    void Token(int token, TdsBuf body) { U8(token); U16(body.Length); Bytes(body.ToArray()); }

    public void EnvString(int type, string newValue, string oldValue)
    {
        var b = new TdsBuf();
        b.U8(type); b.BVarChar(newValue); b.BVarChar(oldValue);
        Token(0xE3, b);
    }

    public void EnvBytes(int type, byte[] newValue, byte[] oldValue)
    {
        var b = new TdsBuf();
        b.U8(type); b.U8(newValue.Length); b.Bytes(newValue); b.U8(oldValue.Length); b.Bytes(oldValue);
        Token(0xE3, b);
    }

    public void LoginAck(uint tdsVersion)
    {
        var b = new TdsBuf();
        b.U8(1);
        b.U8((int)(tdsVersion >> 24)); b.U8((int)(tdsVersion >> 16)); b.U8((int)(tdsVersion >> 8)); b.U8((int)tdsVersion);
        b.BVarChar("SQL Server stand-in");
        b.U8(11); b.U8(0); b.U8(0); b.U8(0);
        Token(0xAD, b);
    }

    public void Error(int number, int state, int severity, string message)
    {
        var b = new TdsBuf();
        b.I32(number); b.U8(state); b.U8(severity);
        b.UsVarChar(message.Length > 4000 ? message.Substring(0, 4000) : message);
        b.BVarChar("127.0.0.1"); b.BVarChar(""); b.I32(1);
        Token(0xAA, b);
    }

    // DONE 0xFD, DONEPROC 0xFE, DONEINPROC 0xFF. Status: 0x01 more, 0x02 error, 0x10 count, 0x20 attention.
    public void Done(int token, int status, int curCmd, long rows)
    {
        U8(token); U16(status); U16(curCmd); I64(rows);
    }

    public void ReturnStatus(int value) { U8(0x79); I32(value); }

    public void ColMetadata(List<Col> cols)
    {
        U8(0x81); U16(cols.Count);
        foreach (var c in cols)
        {
            I32(0); U16(0x0001);   // user type, flags: nullable
            TypeInfo(c);
            BVarChar(c.Name);
        }
    }

    public void Row(List<Col> cols, object[] row)
    {
        U8(0xD1);
        for (int i = 0; i < cols.Count; i++) Value(cols[i], row[i]);
    }

    public void ReturnValue(int ordinal, string name, Col c, object value)
    {
        U8(0xAC); U16(ordinal); BVarChar(name); U8(0x01); I32(0); U16(0x0001);
        TypeInfo(c);
        Value(c, value);
    }

    /// <summary>
    /// Columns are described by kind alone: integers as INTN, decimals always with precision 38,
    /// dates as datetime and all text as nvarchar with the Thai collation, whereas SQL Server
    /// describes each column's declared type.
    /// </summary>
    void TypeInfo(Col c)
    {
        switch (c.Kind)
        {
            case ColKind.Int: U8(0x26); U8(c.Wide ? 8 : 4); break;
            case ColKind.Dec: U8(0x6A); U8(17); U8(38); U8(c.Scale); break;
            case ColKind.Date: U8(0x6F); U8(8); break;
            default: U8(0xE7); U16(c.Max ? 0xFFFF : 8000); Bytes(Collation); break;
        }
    }

    void Value(Col c, object v)
    {
        switch (c.Kind)
        {
            case ColKind.Int:
                if (v == null) U8(0);
                else if (c.Wide) { U8(8); I64(Convert.ToInt64(v)); }
                else { U8(4); I32(Convert.ToInt32(v)); }
                break;
            case ColKind.Dec:
                if (v == null) { U8(0); break; }
                {
                    decimal d = (decimal)v;
                    int[] bits = decimal.GetBits(d);
                    int s = (bits[3] >> 16) & 0xFF;
                    var mant = new BigInteger((uint)bits[0]) | (new BigInteger((uint)bits[1]) << 32) | (new BigInteger((uint)bits[2]) << 64);
                    mant = c.Scale >= s ? mant * BigInteger.Pow(10, c.Scale - s) : mant / BigInteger.Pow(10, s - c.Scale);
                    var mag = new byte[16];
                    mant.ToByteArray(true, false).CopyTo(mag, 0);
                    U8(17); U8(d < 0 ? 0 : 1); Bytes(mag);
                }
                break;
            case ColKind.Date:
                if (v == null) { U8(0); break; }
                {
                    var dt = (DateTime)v;
                    int days = (int)(dt.Date - Base1900).TotalDays;
                    long ticks = (long)Math.Round(dt.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond);
                    if (ticks >= 300L * 86400) { days++; ticks = 0; }
                    U8(8); I32(days); I32((int)(uint)ticks);
                }
                break;
            default:
                var bytes = v == null ? null : Encoding.Unicode.GetBytes((string)v);
                if (!c.Max) { if (bytes == null) U16(0xFFFF); else { U16(bytes.Length); Bytes(bytes); } }
                else if (bytes == null) I64(-1);
                else
                {
                    I64(bytes.Length);
                    if (bytes.Length > 0) { I32(bytes.Length); Bytes(bytes); }
                    I32(0);
                }
                break;
        }
    }
}

// Reads the parameters of an RPC request (MS-TDS TYPE_INFO and values) into .NET values.
sealed class TdsReader
{
    readonly byte[] d;
    public int Pos;

    public TdsReader(byte[] data, int pos) { d = data; Pos = pos; }

    public bool More => Pos < d.Length;
    public int Peek => d[Pos];
    public int U8() => d[Pos++];
    public int U16() { int v = d[Pos] | (d[Pos + 1] << 8); Pos += 2; return v; }
    public byte[] Take(int n) { var b = new byte[n]; Array.Copy(d, Pos, b, 0, n); Pos += n; return b; }
    public string Unicode(int chars) => Encoding.Unicode.GetString(Take(chars * 2));
    public string BVarChar() => Unicode(U8());

    // The types SqlClient sends the program's values in: INTN (int, bigint), NUMERICN (decimal), DATETIMN
    // (datetime), BIGVARCHR (the VarChar parameters) and NVARCHAR (other strings).
    public object Value()
    {
        int type = U8();
        int len;
        switch (type)
        {
            case 0x26: case 0x6F:
                U8();
                len = U8();
                return len == 0 ? null : Fixed(type, len);
            case 0x6C:
                {
                    U8(); U8(); int scale = U8();
                    len = U8();
                    if (len == 0) return null;
                    var b = Take(len);
                    var mag = new BigInteger(b.AsSpan(1), true, false);
                    if (b[0] == 0) mag = -mag;
                    return (decimal)mag / (decimal)BigInteger.Pow(10, scale);
                }
            case 0xA7: case 0xE7:
                {
                    int max = U16();
                    Take(5);   // collation: SqlClient sends varchar values in the server's (Thai_CI_AS, code page 874)
                    byte[] raw;
                    if (max == 0xFFFF) raw = Plp();
                    else { len = U16(); raw = len == 0xFFFF ? null : Take(len); }
                    if (raw == null) return null;
                    return type == 0xE7 ? Encoding.Unicode.GetString(raw) : Encoding.GetEncoding(874).GetString(raw);
                }
            default:
                // Only five parameter types are read; SQL Server also accepts others, such as bit,
                // float and varbinary.
                throw new NotSupportedException($"The stand-in does not take parameters of TDS type 0x{type:X2}.");
        }
    }

    byte[] Plp()
    {
        long total = BitConverter.ToInt64(d, Pos);
        Pos += 8;
        if (total == -1) return null;
        var ms = new MemoryStream();
        while (true)
        {
            int chunk = BitConverter.ToInt32(d, Pos);
            Pos += 4;
            if (chunk == 0) return ms.ToArray();
            ms.Write(d, Pos, chunk);
            Pos += chunk;
        }
    }

    // INTN: an integer of len bytes; DATETIMN (datetime): days since 1900-01-01, then 1/300 seconds.
    object Fixed(int type, int len)
    {
        var b = Take(len);
        if (type == 0x26) return len == 1 ? b[0] : len == 2 ? BitConverter.ToInt16(b) : len == 4 ? BitConverter.ToInt32(b) : BitConverter.ToInt64(b);
        return new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddTicks((long)Math.Round(BitConverter.ToUInt32(b, 4) * (TimeSpan.TicksPerSecond / 300.0)));
    }

    // Parameter values go to PostgreSQL as untyped text in the invariant culture.
    public static string ToText(object v) => v switch
    {
        null => null,
        string s => s,
        DateTime dt => dt.ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF", CultureInfo.InvariantCulture),
        _ => ((IFormattable)v).ToString(null, CultureInfo.InvariantCulture),   // a number
    };
}
