// SQL Server stand-in: one client connection speaking TDS 7.4 (MS-TDS). Reads PRELOGIN, LOGIN7,
// SQL batches, RPC (sp_executesql with parameters) and transaction-manager requests; hands the SQL
// to Engine and writes its outcomes back as COLMETADATA/TABNAME/COLINFO/ROW/DONE/ERROR tokens.
using System.Net.Sockets;
using System.Numerics;
using System.Text;
using Microsoft.Data.Sqlite;

namespace SqlServer;

class Session
{
    readonly NetworkStream net;
    readonly Engine db = new Engine();
    static int spids = 51;
    readonly int spid = Interlocked.Increment(ref spids);
    long tranId;
    bool inRpc;

    public Session(TcpClient c) { net = c.GetStream(); }

    public void Run()
    {
        try
        {
            while (true)
            {
                var (type, status, msg) = ReadMessage();
                if ((status & 0x18) != 0) { db.Reset(); tranId = 0; }
                switch (type)
                {
                    case 0x12: PreLogin(); break;
                    case 0x10: Login(msg); break;
                    case 0x01: Batch(msg); break;
                    case 0x03: Rpc(msg); break;
                    case 0x0E: TransactionRequest(msg); break;
                    case 0x06: { var w = new W(); w.Done(0x20, 0, 0, 0xFD); Send(w); break; }
                    default: throw new IOException("unknown TDS message " + type);
                }
            }
        }
        finally { db.Dispose(); }
    }

    (byte, byte, byte[]) ReadMessage()
    {
        var all = new MemoryStream();
        byte type = 0, status = 0, first = 0;
        bool firstPacket = true;
        while (true)
        {
            var h = ReadExact(8);
            type = h[0]; status = h[1];
            if (firstPacket) { first = status; firstPacket = false; }
            int len = (h[2] << 8) | h[3];
            all.Write(ReadExact(len - 8));
            if ((status & 1) != 0) break;
        }
        return (type, first, all.ToArray());
    }

    byte[] ReadExact(int n)
    {
        var b = new byte[n];
        int o = 0;
        while (o < n) { int r = net.Read(b, o, n - o); if (r <= 0) throw new EndOfStreamException(); o += r; }
        return b;
    }

    void Send(W w, byte type = 4)
    {
        byte[] data = w.ToArray();
        int o = 0;
        const int max = 4096 - 8;
        byte id = 1;
        do
        {
            int n = Math.Min(max, data.Length - o);
            var p = new byte[n + 8];
            p[0] = type; p[1] = (byte)(o + n >= data.Length ? 1 : 0);
            p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8);
            p[4] = (byte)(spid >> 8); p[5] = (byte)spid; p[6] = id++;
            Array.Copy(data, o, p, 8, n);
            net.Write(p);
            o += n;
        } while (o < data.Length);
    }

    void PreLogin()
    {
        // VERSION, ENCRYPTION = not supported, INSTOPT = 0 (instance matches), THREADID, MARS = off
        var opts = new (byte tok, byte[] data)[] {
            (0, new byte[] { 9, 0, 0x13, 0x88, 0, 0 }), (1, new byte[] { 2 }), (2, new byte[] { 0 }),
            (3, new byte[0]), (4, new byte[] { 0 }) };
        var w = new W();
        int off = opts.Length * 5 + 1;
        foreach (var o in opts) { w.B(o.tok); w.BE16(off); w.BE16(o.data.Length); off += o.data.Length; }
        w.B(0xFF);
        foreach (var o in opts) w.Bytes(o.data);
        Send(w);
    }

    /// <summary>
    /// Only the database name is read from LOGIN7, and the user name and password are ignored,
    /// whereas SQL Server authenticates the login and rejects bad credentials.
    /// </summary>
    void Login(byte[] m)
    {
        int ib = BitConverter.ToUInt16(m, 68), cch = BitConverter.ToUInt16(m, 70);
        string database = Encoding.Unicode.GetString(m, ib, cch * 2);
        var w = new W();
        try { db.Login(database); }
        catch (SqlError e)
        {
            w.Error(e.Number, e.Message, 14, 1);
            w.Done(2, 0, 0, 0xFD);
            Send(w);
            return;
        }
        w.EnvChange(1, db.Database, "master");
        w.EnvChangeBytes(7, W.Collation, new byte[0]);
        w.B(0xAD); // LOGINACK
        byte[] prog = Encoding.Unicode.GetBytes("Microsoft SQL Server");
        w.U16(1 + 4 + 1 + prog.Length + 4);
        w.B(1); w.Bytes(new byte[] { 0x74, 0, 0, 4 }); w.B((byte)(prog.Length / 2)); w.Bytes(prog);
        w.Bytes(new byte[] { 9, 0, 0x13, 0x88 });
        w.Done(0, 0, 0, 0xFD);
        Send(w);
    }

    static int SkipAllHeaders(byte[] m) => BitConverter.ToInt32(m, 0);

    void Batch(byte[] m)
    {
        int o = SkipAllHeaders(m);
        string sql = Encoding.Unicode.GetString(m, o, m.Length - o);
        inRpc = false;
        Respond(db.Execute(sql, null));
    }

    void Rpc(byte[] m)
    {
        var r = new R(m, SkipAllHeaders(m));
        int nameLen = r.U16();
        string proc;
        if (nameLen == 0xFFFF) { int id = r.U16(); proc = id == 10 ? "sp_executesql" : "proc#" + id; }
        else proc = r.Str(nameLen);
        r.U16(); // option flags
        var args = new List<(string name, object value)>();
        while (r.Pos < r.Len && r.Peek() != 0xFF && r.Peek() != 0xFE && r.Peek() != 0x80)
        {
            string name = r.Str(r.B());
            r.B(); // status flags
            args.Add((name, r.TypedValue()));
        }
        inRpc = true;
        // Only sp_executesql is run. Any other procedure, named or given by id, gets error 2812,
        // whereas SQL Server executes any stored procedure that exists.
        if (!proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
        {
            Respond(new List<Outcome> { Outcome.Fail(2812, $"Could not find stored procedure '{proc}'.") });
            return;
        }
        var ps = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        for (int i = 2; i < args.Count; i++) ps[args[i].name] = args[i].value;
        Respond(db.Execute(args.Count > 0 ? (string)args[0].value : "", ps));
    }

    void TransactionRequest(byte[] m)
    {
        var r = new R(m, SkipAllHeaders(m));
        int req = r.U16();
        var w = new W();
        try
        {
            // Only begin, commit and rollback requests are acted on. Any other transaction-manager
            // request, such as a savepoint, still gets a plain DONE with no effect, whereas SQL
            // Server carries those requests out.
            if (req == 5)
            {
                db.Begin();
                tranId++;
                w.EnvChangeBytes(8, BitConverter.GetBytes(tranId), new byte[0]);
            }
            else if (req == 7 || req == 8)
            {
                if (req == 7) db.Commit(); else db.Rollback();
                w.EnvChangeBytes((byte)(req == 7 ? 9 : 10), new byte[0], BitConverter.GetBytes(tranId));
            }
            w.Done(0, 0, 0, 0xFD);
        }
        catch (SqlError e) { w.Error(e.Number, e.Message); w.Done(2, 0, 0, 0xFD); }
        catch (SqliteException e) { var o = Engine.Translate(e); w.Error(o.Number, o.Error); w.Done(2, 0, 0, 0xFD); }
        Send(w);
    }

    void Respond(List<Outcome> outs)
    {
        var w = new W();
        byte done = inRpc ? (byte)0xFF : (byte)0xFD;
        for (int i = 0; i < outs.Count; i++)
        {
            var o = outs[i];
            bool last = i == outs.Count - 1 && !inRpc;
            ushort more = (ushort)(last ? 0 : 1);
            if (o.Error != null)
            {
                w.Error(o.Number, o.Error);
                w.Done((ushort)(more | 2), 0, 0, done);
            }
            else if (o.Set != null)
            {
                w.Result(o.Set);
                w.Done((ushort)(more | (o.Set.MetaOnly ? 0 : 0x10)), 0xC1, o.Set.Rows.Count, done);
            }
            else
            {
                if (o.Database != null) w.EnvChange(1, o.Database, o.OldDatabase);
                w.Done((ushort)(more | (o.Count >= 0 ? 0x10 : 0)), 0, Math.Max(o.Count, 0), done);
            }
        }
        if (inRpc)
        {
            w.B(0x79); w.I32(0);
            w.Done(0, 0, 0, 0xFE);
        }
        else if (outs.Count == 0) w.Done(0, 0, 0, 0xFD);
        Send(w);
    }
}

// Token writer
class W
{
    readonly MemoryStream m = new MemoryStream();
    // LCID 0x0409, case-insensitive, accent-sensitive (SQL_Latin1_General_CP1_CI_AS)
    public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
    public byte[] ToArray() => m.ToArray();
    public void B(byte b) => m.WriteByte(b);
    public void Bytes(byte[] b) => m.Write(b);
    public void U16(int v) { B((byte)v); B((byte)(v >> 8)); }
    public void BE16(int v) { B((byte)(v >> 8)); B((byte)v); }
    public void I32(int v) => Bytes(BitConverter.GetBytes(v));
    public void I64(long v) => Bytes(BitConverter.GetBytes(v));
    public void BStr(string s) { B((byte)s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
    public void UStr(string s) { U16(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

    public void Done(ushort status, ushort cmd, long count, byte token)
    {
        B(token); U16(status); U16(cmd); I64(count);
    }

    public void Error(int number, string msg, byte cls = 16, byte state = 1)
    {
        var e = new W();
        // The server name is fixed, the procedure name is always empty and the line number is
        // always 1. SQL Server instead reports its own server name and the line in the batch that
        // failed.
        e.I32(number); e.B(state); e.B(cls); e.UStr(msg); e.BStr("SQLEXPRESS"); e.BStr(""); e.I32(1);
        B(0xAA); U16((int)e.m.Length); Bytes(e.ToArray());
    }

    public void EnvChange(byte type, string nv, string ov)
    {
        var e = new W();
        e.B(type); e.BStr(nv); e.BStr(ov ?? "");
        B(0xE3); U16((int)e.m.Length); Bytes(e.ToArray());
    }

    public void EnvChangeBytes(byte type, byte[] nv, byte[] ov)
    {
        var e = new W();
        e.B(type); e.B((byte)nv.Length); e.Bytes(nv); e.B((byte)ov.Length); e.Bytes(ov);
        B(0xE3); U16((int)e.m.Length); Bytes(e.ToArray());
    }

    public void Result(ResultSet rs)
    {
        B(0x81); U16(rs.Cols.Count);
        foreach (var c in rs.Cols)
        {
            I32(0);
            // every column goes as nullable: with a non-nullable one, Mono's SqlClient was seen to misread later rows
            int flags = 1 | (c.ReadOnly ? 0 : 8) | (c.Identity ? 0x10 : 0) | (c.Hidden ? 0x2000 : 0) | (c.Key ? 0x4000 : 0);
            U16(flags);
            switch (c.Type)
            {
                case T.Int: B(0x26); B(4); break;
                case T.BigInt: B(0x26); B(8); break;
                case T.Bit: B(0x68); B(1); break;
                case T.Float: B(0x6D); B(8); break;
                case T.Decimal: B(0x6A); B(17); B((byte)c.Precision); B((byte)c.Scale); break;
                case T.DateTime: B(0x6F); B(8); break;
                case T.NVarChar: B(0xE7); U16(c.MaxChars < 0 ? 0xFFFF : c.MaxChars * 2); Bytes(Collation); break;
                case T.VarBinary: B(0xA5); U16(0xFFFF); break;
            }
            BStr(c.Name);
        }
        if (rs.Browse)
        {
            var t = new W();
            foreach (var name in rs.Tables) { t.B(1); t.UStr(name); }
            B(0xA4); U16((int)t.m.Length); Bytes(t.ToArray());
            var ci = new W();
            for (int i = 0; i < rs.Cols.Count; i++)
            {
                var c = rs.Cols[i];
                bool diff = c.BaseName != null && c.BaseName != c.Name;
                ci.B((byte)(i + 1)); ci.B((byte)c.TableNum);
                ci.B((byte)((c.TableNum == 0 ? 4 : 0) | (c.Key ? 8 : 0) | (c.Hidden ? 0x10 : 0) | (diff ? 0x20 : 0)));
                if (diff) ci.BStr(c.BaseName);
            }
            B(0xA5); U16((int)ci.m.Length); Bytes(ci.ToArray());
        }
        if (rs.MetaOnly) return;
        foreach (var row in rs.Rows)
        {
            B(0xD1);
            for (int i = 0; i < rs.Cols.Count; i++) Value(rs.Cols[i], row[i]);
        }
    }

    void Value(Col c, object v)
    {
        bool nul = v == null || v is DBNull;
        switch (c.Type)
        {
            case T.Int: if (nul) B(0); else { B(4); I32((int)Convert.ToInt64(v)); } break;
            case T.BigInt: if (nul) B(0); else { B(8); I64(Convert.ToInt64(v)); } break;
            case T.Bit: if (nul) B(0); else { B(1); B((byte)(Values.ToBool(v) ? 1 : 0)); } break;
            case T.Float: if (nul) B(0); else { B(8); Bytes(BitConverter.GetBytes(Convert.ToDouble(v, System.Globalization.CultureInfo.InvariantCulture))); } break;
            case T.Decimal:
                if (nul) { B(0); break; }
                {
                    decimal d = Values.ToDecimal(v);
                    var mag = BigInteger.Abs(new BigInteger(decimal.Round(d * Pow10(c.Scale))));
                    B(17); B((byte)(d < 0 ? 0 : 1));
                    var b = mag.ToByteArray(); var b16 = new byte[16];
                    Array.Copy(b, b16, Math.Min(16, b.Length));
                    Bytes(b16);
                }
                break;
            case T.DateTime:
                if (nul) { B(0); break; }
                {
                    DateTime d = Values.ToDate(v);
                    if (d == DateTime.MinValue) { B(0); break; }
                    B(8); I32((d.Date - new DateTime(1900, 1, 1)).Days);
                    I32((int)Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3));
                }
                break;
            case T.NVarChar:
                if (c.MaxChars < 0) { if (nul) I64(-1); else Plp(Encoding.Unicode.GetBytes(Values.ToText(v))); }
                else if (nul) U16(0xFFFF);
                else { var s = Encoding.Unicode.GetBytes(Values.ToText(v)); U16(s.Length); Bytes(s); }
                break;
            case T.VarBinary:
                if (nul) I64(-1); else Plp(v as byte[] ?? Encoding.UTF8.GetBytes(Values.ToText(v)));
                break;
        }
    }

    void Plp(byte[] b)
    {
        I64(b.Length);
        if (b.Length > 0) { I32(b.Length); Bytes(b); }
        I32(0);
    }

    static decimal Pow10(int n) { decimal r = 1; for (int i = 0; i < n; i++) r *= 10; return r; }
}

// Reader of RPC parameters
class R
{
    readonly byte[] m;
    public int Pos;
    public int Len => m.Length;
    public R(byte[] m, int pos) { this.m = m; Pos = pos; }
    public byte Peek() => m[Pos];
    public byte B() => m[Pos++];
    public int U16() { int v = BitConverter.ToUInt16(m, Pos); Pos += 2; return v; }
    public int I32() { int v = BitConverter.ToInt32(m, Pos); Pos += 4; return v; }
    public long I64() { long v = BitConverter.ToInt64(m, Pos); Pos += 8; return v; }
    public byte[] Take(int n) { var b = new byte[n]; Array.Copy(m, Pos, b, 0, n); Pos += n; return b; }
    public string Str(int chars) => Encoding.Unicode.GetString(Take(chars * 2));

    byte[] Plp()
    {
        long total = I64();
        if (total == -1) return null;
        var ms = new MemoryStream();
        while (true) { int n = I32(); if (n == 0) break; ms.Write(Take(n)); }
        return ms.ToArray();
    }

    public object TypedValue()
    {
        byte t = B();
        switch (t)
        {
            case 0x30: return (long)B();
            case 0x34: return (long)(short)U16();
            case 0x38: return (long)I32();
            case 0x7F: return I64();
            case 0x32: return B() != 0;
            case 0x3E: return BitConverter.ToDouble(Take(8));
            case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24:
                {
                    B(); int n = B();
                    if (n == 0) return null;
                    var d = Take(n);
                    switch (t)
                    {
                        case 0x26: return n == 1 ? d[0] : n == 2 ? BitConverter.ToInt16(d) : n == 4 ? BitConverter.ToInt32(d) : BitConverter.ToInt64(d);
                        case 0x68: return d[0] != 0;
                        case 0x6D: return n == 4 ? BitConverter.ToSingle(d) : BitConverter.ToDouble(d);
                        case 0x6E: return n == 4 ? BitConverter.ToInt32(d) / 10000m : (((long)BitConverter.ToInt32(d, 0) << 32) | BitConverter.ToUInt32(d, 4)) / 10000m;
                        case 0x24: return new Guid(d).ToString();
                        default:
                            if (n == 4) return new DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(d)).AddMinutes(BitConverter.ToUInt16(d, 2));
                            return new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(d)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, 4) / 0.3));
                    }
                }
            case 0x6A: case 0x6C:
                {
                    B(); B(); int scale = B(); int n = B();
                    if (n == 0) return null;
                    int sign = B();
                    var mag = new byte[n]; Array.Copy(m, Pos, mag, 0, n - 1); Pos += n - 1;
                    decimal v = (decimal)new BigInteger(mag);
                    for (int i = 0; i < scale; i++) v /= 10;
                    return sign == 1 ? v : -v;
                }
            case 0xE7: case 0xEF: case 0xA7: case 0xAF:
                {
                    int max = U16(); Take(5);
                    byte[] d;
                    if (max == 0xFFFF) d = Plp();
                    else { int n = U16(); d = n == 0xFFFF ? null : Take(n); }
                    if (d == null) return null;
                    return t == 0xE7 || t == 0xEF ? Encoding.Unicode.GetString(d) : Encoding.Latin1.GetString(d);
                }
            case 0xA5: case 0xAD:
                {
                    int max = U16();
                    if (max == 0xFFFF) return Plp();
                    int n = U16(); return n == 0xFFFF ? null : Take(n);
                }
            case 0x23: case 0x63: case 0x22:
                {
                    I32(); if (t != 0x22) Take(5);
                    int n = I32();
                    if (n == -1) return null;
                    var d = Take(n);
                    return t == 0x63 ? Encoding.Unicode.GetString(d) : t == 0x23 ? Encoding.Latin1.GetString(d) : d;
                }
            // Parameter types not listed above, such as date, time, datetime2 and datetimeoffset,
            // are refused with error 8009, although SQL Server accepts them.
            default: throw new SqlError(8009, $"The incoming RPC parameter type 0x{t:X2} is not supported.");
        }
    }
}
