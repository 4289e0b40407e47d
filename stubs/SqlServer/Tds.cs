// Stand-in for Microsoft SQL Server's network side: a TDS 7.4 listener on 127.0.0.1 that the program's
// System.Data.SqlClient connects to (prelogin without encryption, any login, SQL batches, RPC, transactions).
// Settings: SQLSTANDIN_PORT (default 1433) and SQLSTANDIN_DATA (data folder, default ./sqldata), or args: port folder;
// SQLSTANDIN_BROWSER_PORT (UDP, default 1434, 0 = off) answers instance names such as .\SQLEXPRESS with that port.
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace SqlStandIn;

/// <summary>
/// A loopback TCP listener hands each accepted client to its own background thread, which runs a
/// TdsConnection until the client disconnects or an exception ends the session. An optional UDP
/// thread answers instance lookups with the TCP port. TdsConnection joins incoming packets into
/// whole messages and dispatches on the message type. Prelogin, login and attention are handled
/// directly. Batches, RPC calls and transaction requests go to the connection's Session while its
/// Gate lock is held. Replies build up as tokens in the Out buffer until Flush cuts them into
/// packets of the negotiated size. TdsType converts between TDS type descriptions and .NET values
/// in both directions.
/// </summary>
public static class Program
{
    public static string DataDir;
    public static int NextSpid = 51;
    public static void Main(string[] args)
    {
        int port = int.Parse(args.Length > 0 ? args[0] : Environment.GetEnvironmentVariable("SQLSTANDIN_PORT") ?? "1433");
        DataDir = Path.GetFullPath(args.Length > 1 ? args[1] : Environment.GetEnvironmentVariable("SQLSTANDIN_DATA") ?? "sqldata");
        Directory.CreateDirectory(DataDir);
        int browser = int.Parse(Environment.GetEnvironmentVariable("SQLSTANDIN_BROWSER_PORT") ?? "1434");
        if (browser > 0) new Thread(() => Browser(browser, port)) { IsBackground = true }.Start();
        var l = new TcpListener(IPAddress.Loopback, port);
        l.Start();
        Console.WriteLine($"SQL Server stand-in listening on 127.0.0.1:{port}, data in {DataDir}");
        while (true)
        {
            var c = l.AcceptTcpClient();
            new Thread(() => { try { new TdsConnection(c).Run(); } catch (Exception e) { Console.WriteLine("session ended: " + e.Message); } finally { c.Close(); } }) { IsBackground = true }.Start();
        }
    }
    /// <summary>SQL Server Browser (SSRP on UDP): tells a client that names an instance (host\SQLEXPRESS) the TCP port.</summary>
    static void Browser(int udpPort, int tcpPort)
    {
        try
        {
            using var u = new UdpClient(new IPEndPoint(IPAddress.Loopback, udpPort));
            while (true)
            {
                IPEndPoint from = null; var req = u.Receive(ref from);
                if (req.Length == 0 || req[0] is not (3 or 4)) continue;
                var inst = req[0] == 4 ? Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd('\0') : "MSSQLSERVER";
                // Every instance name gets this same port and a fixed version string in this stub,
                // whereas SQL Server Browser only describes instances that are actually installed.
                var body = Encoding.ASCII.GetBytes($"ServerName;{Environment.MachineName};InstanceName;{inst};IsClustered;No;Version;12.0.2000.8;tcp;{tcpPort};;");
                var resp = new byte[3 + body.Length]; resp[0] = 5; resp[1] = (byte)body.Length; resp[2] = (byte)(body.Length >> 8); body.CopyTo(resp, 3);
                u.Send(resp, resp.Length, from);
            }
        }
        catch (Exception e) { Console.WriteLine("browser: " + e.Message); }
    }
}

/// <summary>A value's SQL type as TDS describes it (COLMETADATA, RPC parameters, RETURNVALUE).</summary>
public class TdsType
{
    public byte Tok; public int Len; public byte Prec, Scale; public bool Plp;
    public List<TdsType> Cols; public string TypeName;
    public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
    public static TdsType NVarChar(bool max) => new() { Tok = 0xE7, Len = max ? 0xFFFF : 8000, Plp = max };
    public string SqlName => Tok switch
    {
        0x26 or 0x38 or 0x7F or 0x30 or 0x34 => Len == 8 ? "bigint" : Len == 1 ? "tinyint" : Len == 2 ? "smallint" : "int",
        0x68 or 0x32 => "bit", 0x6D or 0x3E or 0x3B => "float", 0x6E or 0x3C or 0x7A => "money",
        0x6A or 0x6C => $"decimal({Prec},{Scale})", 0x6F or 0x3D or 0x3A or 0x2A or 0x2B => "datetime", 0x28 => "date", 0x29 => "time",
        0xA5 or 0xAD or 0x22 => "varbinary", 0x24 => "uniqueidentifier", _ => "nvarchar(max)"
    };
    public void WriteInfo(BinaryWriter w)
    {
        w.Write(Tok);
        switch (Tok)
        {
            case 0x26: case 0x68: case 0x6D: case 0x6F: case 0x6E: w.Write((byte)Len); break;
            case 0x6A: w.Write((byte)17); w.Write(Prec); w.Write(Scale); break;
            case 0x29: w.Write((byte)7); break;
            case 0x28: break;
            case 0xA5: w.Write((ushort)(Plp ? 0xFFFF : 8000)); break;
            default: w.Write((ushort)(Plp ? 0xFFFF : 8000)); w.Write(Collation); break;
        }
    }
    public void WriteValue(BinaryWriter w, object v)
    {
        if (v == null || v is DBNull)
        {
            if (Plp) w.Write(ulong.MaxValue);
            else if (Tok is 0xE7 or 0xA5) w.Write((ushort)0xFFFF);
            else w.Write((byte)0);
            return;
        }
        switch (Tok)
        {
            case 0x26: w.Write((byte)Len); long l = Convert.ToInt64(Fn.ToNumber(v)); if (Len == 8) w.Write(l); else if (Len == 4) w.Write((int)l); else if (Len == 2) w.Write((short)l); else w.Write((byte)l); break;
            case 0x68: w.Write((byte)1); w.Write((byte)(Convert.ToDouble(Fn.ToNumber(v)) != 0 ? 1 : 0)); break;
            case 0x6D: w.Write((byte)8); w.Write(Convert.ToDouble(Fn.ToNumber(v))); break;
            case 0x6E: w.Write((byte)8); long m = (long)Math.Round(Convert.ToDecimal(Fn.ToNumber(v)) * 10000m); w.Write((int)(m >> 32)); w.Write((uint)m); break;
            case 0x6A:
                {
                    decimal d = Math.Round(Convert.ToDecimal(Fn.ToNumber(v)), Scale, MidpointRounding.AwayFromZero);
                    var u = new System.Numerics.BigInteger(Math.Abs(d) * (decimal)Math.Pow(10, Scale));
                    w.Write((byte)17); w.Write((byte)(d < 0 ? 0 : 1));
                    var b = u.ToByteArray(); var o = new byte[16]; Array.Copy(b, o, Math.Min(16, b.Length)); w.Write(o); break;
                }
            case 0x6F:
                {
                    var dt = Fn.ToDate(v); var basis = new DateTime(1900, 1, 1);
                    w.Write((byte)8); w.Write((int)(dt.Date - basis).TotalDays); w.Write((uint)Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3)); break;
                }
            case 0x28: { var dt = Fn.ToDate(v); int days = (int)(dt.Date - DateTime.MinValue).TotalDays; w.Write((byte)3); w.Write((byte)days); w.Write((byte)(days >> 8)); w.Write((byte)(days >> 16)); break; }
            case 0x29:
                {
                    long t = Fn.ToTime(v).Ticks; w.Write((byte)5);
                    for (int i = 0; i < 5; i++) w.Write((byte)(t >> (8 * i))); break;
                }
            case 0xA5:
                {
                    byte[] b = v as byte[] ?? Encoding.Unicode.GetBytes(Fn.ToStr(v));
                    if (Plp) WritePlp(w, b); else { w.Write((ushort)b.Length); w.Write(b); }
                    break;
                }
            default:
                {
                    var b = Encoding.Unicode.GetBytes(Fn.ToStr(v));
                    if (Plp) WritePlp(w, b); else { w.Write((ushort)b.Length); w.Write(b); }
                    break;
                }
        }
    }
    static void WritePlp(BinaryWriter w, byte[] b)
    {
        w.Write((ulong)b.Length);
        if (b.Length > 0) { w.Write(b.Length); w.Write(b); }
        w.Write(0);
    }
    /// <summary>Reads an RPC parameter's TYPE_INFO.</summary>
    public static TdsType ReadInfo(BinaryReader r)
    {
        var t = new TdsType { Tok = r.ReadByte() };
        switch (t.Tok)
        {
            case 0x26: case 0x68: case 0x6D: case 0x6F: case 0x6E: case 0x24: t.Len = r.ReadByte(); break;
            case 0x6A: case 0x6C: t.Len = r.ReadByte(); t.Prec = r.ReadByte(); t.Scale = r.ReadByte(); t.Tok = 0x6A; break;
            case 0x29: case 0x2A: case 0x2B: t.Scale = r.ReadByte(); break;
            case 0x28: break;
            case 0x38: t.Len = 4; break; case 0x7F: t.Len = 8; break; case 0x30: t.Len = 1; break; case 0x34: t.Len = 2; break;
            case 0x32: t.Len = 1; break; case 0x3E: t.Len = 8; break; case 0x3B: t.Len = 4; break; case 0x3D: t.Len = 8; break;
            case 0x3A: t.Len = 4; break; case 0x3C: t.Len = 8; break; case 0x7A: t.Len = 4; break; case 0x1F: break;
            case 0xA5: case 0xAD: t.Len = r.ReadUInt16(); t.Plp = t.Len == 0xFFFF; break;
            case 0xE7: case 0xEF: case 0xA7: case 0xAF: t.Len = r.ReadUInt16(); r.ReadBytes(5); t.Plp = t.Len == 0xFFFF; break;
            case 0x22: t.Len = r.ReadInt32(); break;
            case 0x23: case 0x63: t.Len = r.ReadInt32(); r.ReadBytes(5); break;
            case 0xF3: // table-valued parameter: type name, column metadata, optional ordering tokens
                {
                    string B() => Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2));
                    B(); B(); t.TypeName = B(); t.Cols = new();
                    int n = r.ReadUInt16();
                    for (int i = 0; n != 0xFFFF && i < n; i++) { r.ReadUInt32(); r.ReadUInt16(); t.Cols.Add(ReadInfo(r)); B(); }
                    for (byte k = r.ReadByte(); k != 0; k = r.ReadByte()) { int c = r.ReadUInt16(); r.ReadBytes(c * (k == 0x10 ? 3 : 2)); }
                    break;
                }
            case 0xF1: if (r.ReadByte() != 0) { r.ReadBytes(r.ReadByte()); r.ReadBytes(r.ReadByte() * 2); r.ReadBytes(r.ReadUInt16() * 2); } t.Plp = true; break;
            default: throw new NotSupportedException($"TDS type 0x{t.Tok:X2}");
        }
        return t;
    }
    /// <summary>Reads an RPC parameter's value as a .NET value (dates as canonical strings).</summary>
    public object ReadValue(BinaryReader r)
    {
        if (Tok == 0xF3)
        {
            var rows = new List<object[]>();
            while (r.ReadByte() == 1) rows.Add(Cols.Select(c => c.ReadValue(r)).ToArray());
            return rows;
        }
        bool fixedLen = Tok is 0x38 or 0x7F or 0x30 or 0x34 or 0x32 or 0x3E or 0x3B or 0x3D or 0x3A or 0x3C or 0x7A or 0x1F;
        byte[] b;
        if (Plp) b = ReadPlp(r);
        else if (Tok is 0xA5 or 0xAD or 0xE7 or 0xEF or 0xA7 or 0xAF) { int n = r.ReadUInt16(); b = n == 0xFFFF ? null : r.ReadBytes(n); }
        else if (Tok is 0x22 or 0x23 or 0x63) { int n = r.ReadInt32(); b = n == -1 ? null : r.ReadBytes(n); }
        else if (fixedLen) b = r.ReadBytes(Len);
        else { int n = r.ReadByte(); b = n == 0 ? null : r.ReadBytes(n); }
        if (b == null || Tok == 0x1F) return null;
        switch (Tok)
        {
            case 0x26: case 0x38: case 0x7F: case 0x30: case 0x34:
                return b.Length switch { 1 => (long)b[0], 2 => (long)BitConverter.ToInt16(b), 4 => (long)BitConverter.ToInt32(b), _ => BitConverter.ToInt64(b) };
            case 0x68: case 0x32: return (long)b[0];
            case 0x6D: case 0x3E: case 0x3B: return b.Length == 4 ? (double)BitConverter.ToSingle(b) : BitConverter.ToDouble(b);
            case 0x6E: case 0x3C: case 0x7A:
                return b.Length == 4 ? BitConverter.ToInt32(b) / 10000.0 : (double)(((long)BitConverter.ToInt32(b, 0) << 32 | BitConverter.ToUInt32(b, 4)) / 10000m);
            case 0x6A:
                {
                    var mag = new System.Numerics.BigInteger(b.AsSpan(1), true);
                    var d = (decimal)mag / (decimal)Math.Pow(10, Scale);
                    return (double)(b[0] == 0 ? -d : d);
                }
            case 0x6F: case 0x3D: case 0x3A:
                {
                    DateTime dt = b.Length == 4 ? new DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        : new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3));
                    return Fn.DateText(dt);
                }
            case 0x28: return Fn.DateText(DateTime.MinValue.AddDays(b[0] | b[1] << 8 | b[2] << 16));
            case 0x29: case 0x2A: case 0x2B:
                {
                    int tl = Tok == 0x29 ? b.Length : Tok == 0x2A ? b.Length - 3 : b.Length - 5;
                    long ticks = 0; for (int i = tl - 1; i >= 0; i--) ticks = ticks << 8 | b[i];
                    for (int i = Scale; i < 7; i++) ticks *= 10;
                    if (Tok == 0x29) return Fn.TimeText(new TimeSpan(ticks));
                    int days = b[tl] | b[tl + 1] << 8 | b[tl + 2] << 16;
                    return Fn.DateText(DateTime.MinValue.AddDays(days).AddTicks(ticks));
                }
            case 0x24: return new Guid(b).ToString().ToUpperInvariant();
            case 0xA5: case 0xAD: case 0x22: return b;
            case 0xA7: case 0xAF: case 0x23: return Encoding.Latin1.GetString(b);
            default: return Encoding.Unicode.GetString(b);
        }
    }
    static byte[] ReadPlp(BinaryReader r)
    {
        ulong total = r.ReadUInt64();
        if (total == ulong.MaxValue) return null;
        var ms = new MemoryStream();
        for (int n = r.ReadInt32(); n != 0; n = r.ReadInt32()) ms.Write(r.ReadBytes(n));
        return ms.ToArray();
    }
}

public class SqlError : Exception
{
    public int Number; public byte Class;
    public SqlError(int number, string msg, byte cls = 16) : base(msg) { Number = number; Class = cls; }
}

/// <summary>One client connection: reads TDS messages, answers with token streams.</summary>
public class TdsConnection
{
    readonly NetworkStream ns; readonly TcpClient client;
    int packetSize = 4096;
    public readonly MemoryStream Out = new();
    public readonly BinaryWriter W;
    Session session;
    public void Kill() { try { client.Close(); } catch { } }
    public TdsConnection(TcpClient c) { client = c; c.NoDelay = true; ns = c.GetStream(); W = new BinaryWriter(Out, Encoding.Unicode); }

    (byte type, byte status, byte[] data) ReadMessage()
    {
        var ms = new MemoryStream(); byte type = 0, status = 0, first = 0; bool firstSet = false;
        var h = new byte[8];
        while (true)
        {
            if (!ReadExact(h)) return (0, 0, null);
            type = h[0]; status = h[1]; if (!firstSet) { first = status; firstSet = true; }
            int len = h[2] << 8 | h[3];
            var body = new byte[len - 8];
            if (!ReadExact(body)) return (0, 0, null);
            ms.Write(body);
            if ((status & 1) != 0) break;
        }
        return (type, first, ms.ToArray());
    }
    bool ReadExact(byte[] b)
    {
        int o = 0;
        while (o < b.Length) { int n = ns.Read(b, o, b.Length - o); if (n <= 0) return false; o += n; }
        return true;
    }
    public void Flush()
    {
        var data = Out.ToArray(); Out.SetLength(0);
        int max = packetSize - 8, o = 0; byte id = 1; var all = new MemoryStream();
        do
        {
            int n = Math.Min(max, data.Length - o);
            bool last = o + n >= data.Length;
            var h = new byte[] { 4, (byte)(last ? 1 : 0), (byte)((n + 8) >> 8), (byte)(n + 8), 0, 0, id++, 0 };
            all.Write(h); all.Write(data, o, n); o += n;
        } while (o < data.Length);
        ns.Write(all.GetBuffer(), 0, (int)all.Length);
    }

    public void Run()
    {
        while (true)
        {
            var (type, status, data) = ReadMessage();
            if (data == null) { session?.Close(); return; }
            var r = new BinaryReader(new MemoryStream(data), Encoding.Unicode);
            switch (type)
            {
                case 0x12: PreLogin(); break;
                case 0x10: Login(data); break;
                // Attention is answered at once with a DONE carrying the attention flag. Each
                // request runs to completion on this same thread before the next message is read,
                // so nothing is still running to cancel, whereas SQL Server interrupts the batch
                // that is in progress.
                case 0x06: Done(0xFD, 0x20, 0, 0); Flush(); continue;
                default: lock (session.Gate) {
                    if ((status & 0x18) != 0) { session.Reset(); Env(18, null, null); }
                    SkipHeaders(r);
                    try
                    {
                        if (type == 0x01) session.RunBatch(Encoding.Unicode.GetString(data, (int)r.BaseStream.Position, data.Length - (int)r.BaseStream.Position));
                        else if (type == 0x03) session.RunRpc(r);
                        else if (type == 0x0E) session.TransactionRequest(r);
                    }
                    catch (SqlError e) { Error(e); Done(0xFD, 0x02, 0, 0); }
                    catch (Exception e) { Console.WriteLine(e); Error(new SqlError(50000, e.Message)); Done(0xFD, 0x02, 0, 0); }
                    break; }
            }
            Flush();
        }
    }
    static void SkipHeaders(BinaryReader r)
    {
        int total = r.ReadInt32();
        r.BaseStream.Position = total;
    }
    void PreLogin()
    {
        // VERSION, ENCRYPTION (2 = not supported), INSTOPT (0 = ok), MARS (0 = off)
        byte[] opts = { 0, 1, 2, 4 }; byte[][] vals = { new byte[] { 12, 0, 7, 208, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[] { 0 } };
        int off = opts.Length * 5 + 1;
        for (int i = 0; i < opts.Length; i++) { W.Write(opts[i]); W.Write((byte)(off >> 8)); W.Write((byte)off); W.Write((byte)0); W.Write((byte)vals[i].Length); off += vals[i].Length; }
        W.Write((byte)0xFF);
        foreach (var v in vals) W.Write(v);
    }
    void Login(byte[] d)
    {
        // The user name and password in the login record are never read, so every login succeeds
        // here, whereas SQL Server refuses an unknown login or a wrong password with error 18456.
        string Str(int at) { int o = BitConverter.ToUInt16(d, at), n = BitConverter.ToUInt16(d, at + 2); return Encoding.Unicode.GetString(d, o, n * 2); }
        packetSize = Math.Clamp(BitConverter.ToInt32(d, 8), 512, 32767);
        string db = Str(68); if (db == "") db = "master";
        session = new Session(this);
        try { session.Use(db); }
        catch (SqlError e) { Error(new SqlError(4060, $"Cannot open database \"{db}\" requested by the login. The login failed.", 11)); Done(0xFD, 0x02, 0, 0); return; }
        W.Write((byte)0xE3); W.Write((ushort)8); W.Write((byte)7); W.Write((byte)5); W.Write(TdsType.Collation); W.Write((byte)0);
        var prog = "Microsoft SQL Server";
        W.Write((byte)0xAD); W.Write((ushort)(1 + 4 + 1 + prog.Length * 2 + 4)); W.Write((byte)1);
        W.Write(new byte[] { 0x74, 0, 0, 4 }); BVar(prog); W.Write(new byte[] { 12, 0, 7, 208 });
        Env(4, packetSize.ToString(), "4096");
        Done(0xFD, 0, 0, 0);
    }
    public void BVar(string s) { W.Write((byte)(s?.Length ?? 0)); if (s != null) W.Write(Encoding.Unicode.GetBytes(s)); }
    void UsVar(string s) { W.Write((ushort)s.Length); W.Write(Encoding.Unicode.GetBytes(s)); }
    public void Env(byte type, string nv, string ov)
    {
        int len = 1 + 1 + (nv?.Length ?? 0) * 2 + 1 + (ov?.Length ?? 0) * 2;
        W.Write((byte)0xE3); W.Write((ushort)len); W.Write(type); BVar(nv); BVar(ov);
    }
    public void EnvTran(byte type, long id)
    {
        W.Write((byte)0xE3); W.Write((ushort)11); W.Write(type);
        if (type == 8) { W.Write((byte)8); W.Write(id); W.Write((byte)0); } else { W.Write((byte)0); W.Write((byte)8); W.Write(id); }
    }
    public void Done(byte tok, ushort status, ushort cmd, long count)
    {
        W.Write(tok); W.Write(status); W.Write(cmd); W.Write(count);
    }
    public void Error(SqlError e, bool info = false)
    {
        var msg = e.Message.Length > 2000 ? e.Message[..2000] : e.Message;
        W.Write((byte)(info ? 0xAB : 0xAA));
        W.Write((ushort)(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + 1 + 4));
        // The server name and procedure name are always sent empty and the line number is always
        // 1, whereas SQL Server reports the server and the batch line where the error arose.
        W.Write(e.Number); W.Write((byte)1); W.Write(info ? (byte)0 : e.Class); UsVar(msg); BVar(""); BVar(""); W.Write(1);
    }
    public void ColMetadata(IList<(string name, TdsType type)> cols)
    {
        W.Write((byte)0x81); W.Write((ushort)cols.Count);
        foreach (var (name, t) in cols) { W.Write(0); W.Write((ushort)0x09); t.WriteInfo(W); BVar(name); }
    }
    public void Row(IList<(string name, TdsType type)> cols, object[] vals)
    {
        W.Write((byte)0xD1);
        for (int i = 0; i < cols.Count; i++) cols[i].type.WriteValue(W, vals[i]);
    }
    public void ReturnValue(int ordinal, string name, TdsType t, object v)
    {
        t = t.Tok switch
        {
            0x38 or 0x7F or 0x30 or 0x34 => new TdsType { Tok = 0x26, Len = t.Len }, 0x32 => new TdsType { Tok = 0x68, Len = 1 },
            0x3E or 0x3B => new TdsType { Tok = 0x6D, Len = 8 }, 0x3D or 0x3A or 0x2A or 0x2B => new TdsType { Tok = 0x6F, Len = 8 },
            0x3C or 0x7A => new TdsType { Tok = 0x6E, Len = 8 }, 0xAD or 0x22 => new TdsType { Tok = 0xA5, Plp = t.Plp || t.Tok == 0x22 },
            0x26 or 0x68 or 0x6D or 0x6E or 0x6F or 0x6A or 0x28 or 0x29 or 0xA5 => t, _ => TdsType.NVarChar(t.Plp || t.Tok is 0x23 or 0x63)
        };
        W.Write((byte)0xAC); W.Write((ushort)ordinal); BVar(name); W.Write((byte)1); W.Write(0); W.Write((ushort)0x09);
        t.WriteInfo(W); t.WriteValue(W, v);
    }
    public void ReturnStatus(int v) { W.Write((byte)0x79); W.Write(v); }
}
