// Stand-in for SQL Server used to run the product here: the TDS wire format (packets, PRELOGIN,
// LOGIN7, RPC parameters, result tokens) as far as System.Data.SqlClient uses it.
using System.Buffers.Binary;
using System.Numerics;
using System.Text;

namespace SqlServerStandIn;

public static class TdsType
{
    public const byte Null = 0x1F, Int1 = 0x30, Bit = 0x32, Int2 = 0x34, Int4 = 0x38, DateTim4 = 0x3A, Flt4 = 0x3B, Money = 0x3C,
        DateTime = 0x3D, Flt8 = 0x3E, Money4 = 0x7A, Int8 = 0x7F, Guid = 0x24, IntN = 0x26, Decimal = 0x37, Numeric = 0x3F,
        BitN = 0x68, DecimalN = 0x6A, NumericN = 0x6C, FltN = 0x6D, MoneyN = 0x6E, DateTimeN = 0x6F, DateN = 0x28, TimeN = 0x29,
        DateTime2N = 0x2A, DateTimeOffsetN = 0x2B, BigVarBin = 0xA5, BigVarChr = 0xA7, BigBinary = 0xAD, BigChar = 0xAF,
        NVarChar = 0xE7, NChar = 0xEF, Xml = 0xF1, Udt = 0xF0, Text = 0x23, Image = 0x22, NText = 0x63, Variant = 0x62;
}

/// <summary>Reads whole TDS messages (one or more packets up to EOM).</summary>
public sealed class TdsConn
{
    readonly Stream s;
    public int PacketSize = 4096;
    public TdsConn(Stream s) { this.s = s; }

    public byte LastStatus;

    public (byte Type, byte[] Data)? ReadMessage()
    {
        var ms = new MemoryStream();
        byte type = 0;
        var hdr = new byte[8];
        bool first = true;
        while (true)
        {
            if (!ReadExact(hdr, 8)) return null;
            type = hdr[0];
            byte status = hdr[1];
            if (first) LastStatus = status;
            first = false;
            int len = (hdr[2] << 8) | hdr[3];
            var body = new byte[len - 8];
            if (!ReadExact(body, body.Length)) return null;
            ms.Write(body);
            if ((status & 0x01) != 0) break;
        }
        return (type, ms.ToArray());
    }

    bool ReadExact(byte[] b, int n)
    {
        int off = 0;
        while (off < n)
        {
            int r = s.Read(b, off, n - off);
            if (r <= 0) return false;
            off += r;
        }
        return true;
    }

    public void Send(byte type, byte[] data)
    {
        int max = PacketSize - 8;
        int off = 0;
        byte id = 1;
        do
        {
            int chunk = Math.Min(max, data.Length - off);
            bool last = off + chunk >= data.Length;
            var p = new byte[chunk + 8];
            p[0] = type; p[1] = (byte)(last ? 1 : 0);
            p[2] = (byte)((chunk + 8) >> 8); p[3] = (byte)(chunk + 8);
            p[6] = id++;
            Buffer.BlockCopy(data, off, p, 8, chunk);
            s.Write(p, 0, p.Length);
            off += chunk;
        } while (off < data.Length);
        s.Flush();
    }
}

/// <summary>A TDS column description for results.</summary>
public sealed class TdsCol
{
    public string Name;
    public byte Type;          // IntN, BitN, FltN, DecimalN, DateTimeN, NVarChar, BigVarBin
    public int Len;            // IntN/FltN/DateTimeN: bytes; NVarChar/BigVarBin: max bytes (0xFFFF = MAX)
    public byte Prec, Scale;
}

/// <summary>Builds a token stream.</summary>
public sealed class TdsWriter
{
    public readonly MemoryStream Buf = new();
    public static readonly byte[] Collation = { 0x29, 0x04, 0xF0, 0x20, 0x00 };  // Persian (LCID 0x0429), CI/AI

    public void B(byte v) => Buf.WriteByte(v);
    public void U16(int v) { Span<byte> b = stackalloc byte[2]; BinaryPrimitives.WriteUInt16LittleEndian(b, (ushort)v); Buf.Write(b); }
    public void I32(int v) { Span<byte> b = stackalloc byte[4]; BinaryPrimitives.WriteInt32LittleEndian(b, v); Buf.Write(b); }
    public void U32(uint v) { Span<byte> b = stackalloc byte[4]; BinaryPrimitives.WriteUInt32LittleEndian(b, v); Buf.Write(b); }
    public void I64(long v) { Span<byte> b = stackalloc byte[8]; BinaryPrimitives.WriteInt64LittleEndian(b, v); Buf.Write(b); }
    public void Bytes(byte[] b) => Buf.Write(b);
    public void BVarChar(string s) { s ??= ""; B((byte)s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
    public void UsVarChar(string s) { s ??= ""; U16(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

    public byte[] Take() { var r = Buf.ToArray(); Buf.SetLength(0); return r; }

    public void EnvChange(byte type, string nv, string ov)
    {
        var nb = Encoding.Unicode.GetBytes(nv); var ob = Encoding.Unicode.GetBytes(ov);
        B(0xE3); U16(1 + 1 + nb.Length + 1 + ob.Length); B(type);
        B((byte)nv.Length); Bytes(nb); B((byte)ov.Length); Bytes(ob);
    }

    public void EnvCollation()
    {
        B(0xE3); U16(1 + 1 + 5 + 1); B(7); B(5); Bytes(Collation); B(0);
    }

    public void LoginAck(uint tdsVersion)
    {
        string prog = "Microsoft SQL Server";
        B(0xAD); U16(1 + 4 + 1 + prog.Length * 2 + 4);
        B(1);
        B((byte)(tdsVersion >> 24)); B((byte)(tdsVersion >> 16)); B((byte)(tdsVersion >> 8)); B((byte)tdsVersion);
        BVarChar(prog);
        B(11); B(0); B(0x0C); B(0x38);   // 11.0.3128
    }

    public void Info(int number, string msg, byte cls = 0)
    {
        Message(0xAB, number, msg, cls);
    }

    public void Error(int number, string msg, byte cls = 16)
    {
        Message(0xAA, number, msg, cls);
    }

    void Message(byte token, int number, string msg, byte cls)
    {
        msg ??= "";
        if (msg.Length > 4000) msg = msg.Substring(0, 4000);
        string server = "localhost";
        int len = 4 + 1 + 1 + 2 + msg.Length * 2 + 1 + server.Length * 2 + 1 + 0 + 4;
        B(token); U16(len); I32(number); B(1); B(cls); UsVarChar(msg); BVarChar(server); BVarChar(""); I32(1);
    }

    public const ushort DoneMore = 0x1, DoneError = 0x2, DoneInXact = 0x4, DoneCount = 0x10, DoneAttn = 0x20;

    public void Done(byte token, ushort status, ushort curCmd, long rows)
    {
        B(token); U16(status); U16(curCmd); I64(rows);
    }

    public void ReturnStatus(int v) { B(0x79); I32(v); }

    public void ColMetadata(IList<TdsCol> cols)
    {
        B(0x81); U16(cols.Count);
        foreach (var c in cols)
        {
            U32(0); U16(0x0001 | 0x0008);   // nullable, updatable unknown
            TypeInfo(c);
            BVarChar(c.Name.Length > 128 ? c.Name.Substring(0, 128) : c.Name);
        }
    }

    public void TypeInfo(TdsCol c)
    {
        B(c.Type);
        switch (c.Type)
        {
            case TdsType.IntN: case TdsType.BitN: case TdsType.FltN: case TdsType.DateTimeN: B((byte)c.Len); break;
            case TdsType.DecimalN: B(17); B(c.Prec); B(c.Scale); break;
            case TdsType.NVarChar: U16(c.Len); Bytes(Collation); break;
            case TdsType.BigVarBin: U16(c.Len); break;
        }
    }

    static readonly DateTime Base1900 = new(1900, 1, 1);

    public void Value(TdsCol c, object v)
    {
        if (v is DBNull) v = null;
        switch (c.Type)
        {
            case TdsType.IntN:
                if (v == null) { B(0); return; }
                long l = Convert.ToInt64(v);
                B((byte)c.Len);
                if (c.Len == 1) B((byte)l); else if (c.Len == 2) U16((ushort)(short)l); else if (c.Len == 4) I32((int)l); else I64(l);
                return;
            case TdsType.BitN:
                if (v == null) { B(0); return; }
                B(1); B((byte)(Convert.ToBoolean(v is sbyte or byte or short or int or long or ulong or uint or ushort or decimal ? Convert.ToInt64(v) != 0 : v) ? 1 : 0));
                return;
            case TdsType.FltN:
                if (v == null) { B(0); return; }
                if (c.Len == 4) { B(4); Bytes(BitConverter.GetBytes(Convert.ToSingle(v))); }
                else { B(8); Bytes(BitConverter.GetBytes(Convert.ToDouble(v))); }
                return;
            case TdsType.DecimalN:
                {
                    if (v == null) { B(0); return; }
                    decimal d = v is decimal dd ? dd : Convert.ToDecimal(v);
                    string sv = Math.Round(Math.Abs(d), c.Scale).ToString("F" + c.Scale, System.Globalization.CultureInfo.InvariantCulture).Replace(".", "");
                    var m = BigInteger.Parse(sv);
                    var mb = m.ToByteArray(isUnsigned: true, isBigEndian: false);
                    var outb = new byte[16];
                    Array.Copy(mb, outb, Math.Min(16, mb.Length));
                    B(17); B((byte)(d < 0 ? 0 : 1)); Bytes(outb);
                    return;
                }
            case TdsType.DateTimeN:
                {
                    if (v == null) { B(0); return; }
                    DateTime dt = v is DateTime x ? x : v is DateTimeOffset o ? o.DateTime : Convert.ToDateTime(v);
                    if (dt < new DateTime(1753, 1, 1)) dt = new DateTime(1753, 1, 1);
                    int days = (int)(dt.Date - Base1900).TotalDays;
                    uint ticks = (uint)Math.Round(dt.TimeOfDay.Ticks / (TimeSpan.TicksPerMillisecond * 10.0 / 3.0));
                    if (ticks >= 25920000) ticks = 25919999;
                    B(8); I32(days); U32(ticks);
                    return;
                }
            case TdsType.NVarChar:
                {
                    string s = v == null ? null : v is string str ? str : v is byte[] bb ? Encoding.UTF8.GetString(bb)
                        : v is DateTime dt2 ? dt2.ToString("yyyy-MM-dd HH:mm:ss.fff") : v is TimeSpan ts ? ts.ToString()
                        : Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);
                    if (c.Len == 0xFFFF) { Plp(s == null ? null : Encoding.Unicode.GetBytes(s)); return; }
                    if (s == null) { U16(0xFFFF); return; }
                    var b = Encoding.Unicode.GetBytes(s);
                    if (b.Length > c.Len) b = b.AsSpan(0, c.Len).ToArray();
                    U16(b.Length); Bytes(b);
                    return;
                }
            case TdsType.BigVarBin:
                {
                    byte[] b = v == null ? null : v is byte[] bb ? bb : v is Guid g ? g.ToByteArray() : Encoding.UTF8.GetBytes(Convert.ToString(v));
                    if (c.Len == 0xFFFF) { Plp(b); return; }
                    if (b == null) { U16(0xFFFF); return; }
                    U16(b.Length); Bytes(b);
                    return;
                }
        }
    }

    void Plp(byte[] b)
    {
        if (b == null) { I64(-1); return; }
        I64(b.Length);
        if (b.Length > 0) { I32(b.Length); Bytes(b); }
        I32(0);
    }
}

/// <summary>Reads RPC/batch payloads.</summary>
public sealed class TdsReader
{
    readonly byte[] d;
    public int P;
    public TdsReader(byte[] data, int pos = 0) { d = data; P = pos; }
    public bool More => P < d.Length;
    public byte B() => d[P++];
    public ushort U16() { var v = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(P)); P += 2; return v; }
    public int I32() { var v = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(P)); P += 4; return v; }
    public uint U32() { var v = BinaryPrimitives.ReadUInt32LittleEndian(d.AsSpan(P)); P += 4; return v; }
    public long I64() { var v = BinaryPrimitives.ReadInt64LittleEndian(d.AsSpan(P)); P += 8; return v; }
    public byte[] Bytes(int n) { var r = d.AsSpan(P, n).ToArray(); P += n; return r; }
    public string Ucs2(int chars) { var s = Encoding.Unicode.GetString(d, P, chars * 2); P += chars * 2; return s; }
    public string BVarChar() => Ucs2(B());

    public void SkipAllHeaders()
    {
        if (d.Length - P < 4) return;
        int total = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(P));
        if (total >= 4 && total <= d.Length - P && total < 1000) P += total;
    }

    public string RestUcs2() { var s = Encoding.Unicode.GetString(d, P, d.Length - P); P = d.Length; return s; }

    /// <summary>Reads a parameter's TYPE_INFO and value; returns the value (.NET) and the T-SQL type name.</summary>
    public object TypedValue(out string sqlType)
    {
        byte t = B();
        switch (t)
        {
            case TdsType.Null: sqlType = "int"; return null;
            case TdsType.Int1: sqlType = "tinyint"; return (long)B();
            case TdsType.Bit: sqlType = "bit"; return B() != 0;
            case TdsType.Int2: sqlType = "smallint"; return (long)(short)U16();
            case TdsType.Int4: sqlType = "int"; return (long)I32();
            case TdsType.Int8: sqlType = "bigint"; return I64();
            case TdsType.Flt4: sqlType = "real"; return (double)BitConverter.ToSingle(Bytes(4));
            case TdsType.Flt8: sqlType = "float"; return BitConverter.ToDouble(Bytes(8));
            case TdsType.Money: sqlType = "money"; return Money8();
            case TdsType.Money4: sqlType = "money"; return I32() / 10000m;
            case TdsType.DateTime: sqlType = "datetime"; return DateTime8();
            case TdsType.DateTim4: sqlType = "datetime"; return DateTime4();
        }
        if (t is TdsType.IntN or TdsType.BitN or TdsType.FltN or TdsType.MoneyN or TdsType.DateTimeN or TdsType.Guid)
        {
            byte max = B();
            byte len = B();
            sqlType = t switch { TdsType.BitN => "bit", TdsType.FltN => max == 4 ? "real" : "float", TdsType.MoneyN => "money", TdsType.DateTimeN => "datetime", TdsType.Guid => "uniqueidentifier", _ => max switch { 1 => "tinyint", 2 => "smallint", 4 => "int", _ => "bigint" } };
            if (len == 0) return null;
            switch (t)
            {
                case TdsType.IntN: return len switch { 1 => (long)B(), 2 => (long)(short)U16(), 4 => (long)I32(), _ => I64() };
                case TdsType.BitN: return B() != 0;
                case TdsType.FltN: return len == 4 ? (double)BitConverter.ToSingle(Bytes(4)) : BitConverter.ToDouble(Bytes(8));
                case TdsType.MoneyN: return len == 4 ? I32() / 10000m : Money8();
                case TdsType.DateTimeN: return len == 4 ? DateTime4() : DateTime8();
                case TdsType.Guid: return new Guid(Bytes(16)).ToString();
            }
        }
        if (t is TdsType.DecimalN or TdsType.NumericN or TdsType.Decimal or TdsType.Numeric)
        {
            B(); byte prec = B(); byte scale = B();
            sqlType = "decimal(" + prec + "," + scale + ")";
            byte len = B();
            if (len == 0) return null;
            byte sign = B();
            var mag = new BigInteger(Bytes(len - 1), isUnsigned: true, isBigEndian: false);
            var dec = (decimal)mag / (decimal)Math.Pow(10, scale);
            return sign == 0 ? -dec : dec;
        }
        if (t == TdsType.DateN)
        {
            sqlType = "date";
            byte len = B();
            if (len == 0) return null;
            var b = Bytes(3);
            return new DateTime(1, 1, 1).AddDays(b[0] | b[1] << 8 | b[2] << 16);
        }
        if (t is TdsType.TimeN or TdsType.DateTime2N or TdsType.DateTimeOffsetN)
        {
            byte scale = B();
            sqlType = t == TdsType.TimeN ? "time" : "datetime";
            byte len = B();
            if (len == 0) return null;
            int tlen = scale <= 2 ? 3 : scale <= 4 ? 4 : 5;
            var tb = Bytes(tlen);
            long units = 0; for (int k = tlen - 1; k >= 0; k--) units = units << 8 | tb[k];
            var time = TimeSpan.FromTicks(units * (long)Math.Pow(10, 7 - scale));
            if (t == TdsType.TimeN) return time;
            var db = Bytes(3);
            var dt = new DateTime(1, 1, 1).AddDays(db[0] | db[1] << 8 | db[2] << 16) + time;
            if (t == TdsType.DateTimeOffsetN) { short off = (short)U16(); dt = dt.AddMinutes(off); }
            return dt;
        }
        if (t is TdsType.BigVarBin or TdsType.BigBinary or TdsType.BigVarChr or TdsType.BigChar or TdsType.NVarChar or TdsType.NChar)
        {
            ushort max = U16();
            int codePage = 1252;
            if (t is TdsType.BigVarChr or TdsType.BigChar or TdsType.NVarChar or TdsType.NChar)
            {
                var coll = Bytes(5);
                int lcid = coll[0] | coll[1] << 8 | (coll[2] & 0x0F) << 16;
                codePage = lcid switch { 0x0429 or 0x0401 or 0x0801 or 0x0C01 or 0x0420 => 1256, 0x0419 => 1251, _ => 1252 };
            }
            byte[] data;
            if (max == 0xFFFF) data = ReadPlp();
            else
            {
                ushort len = U16();
                data = len == 0xFFFF ? null : Bytes(len);
            }
            sqlType = t switch { TdsType.NVarChar or TdsType.NChar => "nvarchar", TdsType.BigVarChr or TdsType.BigChar => "varchar", _ => "varbinary" };
            if (data == null) return null;
            if (t is TdsType.NVarChar or TdsType.NChar) return Encoding.Unicode.GetString(data);
            if (t is TdsType.BigVarChr or TdsType.BigChar) return Encoding.GetEncoding(codePage).GetString(data);
            return data;
        }
        if (t is TdsType.Text or TdsType.NText or TdsType.Image)
        {
            I32();
            int codePage = 1252;
            if (t != TdsType.Image) { var coll = Bytes(5); int lcid = coll[0] | coll[1] << 8 | (coll[2] & 0x0F) << 16; codePage = lcid is 0x0429 or 0x0401 ? 1256 : 1252; }
            int len = I32();
            sqlType = t == TdsType.Image ? "varbinary" : "nvarchar";
            if (len == -1) return null;
            var data = Bytes(len);
            if (t == TdsType.NText) return Encoding.Unicode.GetString(data);
            if (t == TdsType.Text) return Encoding.GetEncoding(codePage).GetString(data);
            return data;
        }
        if (t == TdsType.Xml)
        {
            byte schema = B();
            if (schema != 0) { BVarChar(); BVarChar(); Ucs2(U16()); }
            sqlType = "nvarchar";
            var data = ReadPlp();
            return data == null ? null : Encoding.Unicode.GetString(data);
        }
        throw new TsqlError(8016, "The incoming RPC parameter type 0x" + t.ToString("X2") + " is not supported by this stand-in.");
    }

    /// <summary>BULK LOAD (SqlBulkCopy): a COLMETADATA column's TYPE_INFO. The client sends back the types the
    /// stand-in described the target's columns with (see TdsWriter.TypeInfo).</summary>
    public TdsCol ColInfo()
    {
        var c = new TdsCol { Type = B() };
        switch (c.Type)
        {
            case TdsType.IntN: case TdsType.BitN: case TdsType.FltN: case TdsType.DateTimeN: c.Len = B(); break;
            case TdsType.DecimalN: case TdsType.NumericN: c.Len = B(); c.Prec = B(); c.Scale = B(); break;
            case TdsType.NVarChar: c.Len = U16(); Bytes(5); break;
            case TdsType.BigVarBin: c.Len = U16(); break;
            default: throw new TsqlError(4816, "Invalid column type 0x" + c.Type.ToString("X2") + " in the bulk data (not supported by this stand-in).");
        }
        return c;
    }

    /// <summary>BULK LOAD: one ROW value of a column read by ColInfo.</summary>
    public object ColValue(TdsCol c)
    {
        if (c.Type is TdsType.NVarChar or TdsType.BigVarBin)
        {
            byte[] b;
            if (c.Len == 0xFFFF) b = ReadPlp();
            else { int n = U16(); b = n == 0xFFFF ? null : Bytes(n); }
            return b == null ? null : c.Type == TdsType.NVarChar ? Encoding.Unicode.GetString(b) : b;
        }
        byte len = B();
        if (len == 0) return null;
        switch (c.Type)
        {
            case TdsType.IntN: return len switch { 1 => (long)B(), 2 => (long)(short)U16(), 4 => (long)I32(), _ => I64() };
            case TdsType.BitN: return B() != 0;
            case TdsType.FltN: return len == 4 ? (double)BitConverter.ToSingle(Bytes(4)) : BitConverter.ToDouble(Bytes(8));
            case TdsType.DateTimeN: return len == 4 ? DateTime4() : DateTime8();
        }
        byte sign = B();
        var dec = (decimal)new BigInteger(Bytes(len - 1), isUnsigned: true, isBigEndian: false) / (decimal)Math.Pow(10, c.Scale);
        return sign == 0 ? -dec : dec;
    }

    byte[] ReadPlp()
    {
        long total = I64();
        if (total == -1) return null;
        var ms = new MemoryStream();
        while (true)
        {
            int chunk = I32();
            if (chunk == 0) break;
            ms.Write(d, P, chunk); P += chunk;
        }
        return ms.ToArray();
    }

    decimal Money8() { int hi = I32(); uint lo = U32(); return ((long)hi << 32 | lo) / 10000m; }
    DateTime DateTime8() { int days = I32(); uint ticks = U32(); return new DateTime(1900, 1, 1).AddDays(days).AddTicks((long)Math.Round(ticks * 100000.0 / 3.0)); }
    DateTime DateTime4() { ushort days = U16(); ushort mins = U16(); return new DateTime(1900, 1, 1).AddDays(days).AddMinutes(mins); }
}
