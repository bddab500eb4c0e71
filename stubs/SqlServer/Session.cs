// Stand-in for SQL Server, one client connection: PRELOGIN, LOGIN7, then SQL batches, RPCs, transaction-manager requests, attentions.
using System.Net.Sockets;
using System.Text;

namespace SqlStandIn;

public sealed class RpcParam { public string Name; public byte Status; public TypeInfo Type; public object Value; public bool IsOutput => (Status & 1) != 0; }

public sealed class Session {
    public static string Login;   // "user:password" the SQL login must match (--login); null accepts any
    readonly TdsStream io; readonly Engine engine; readonly int id;
    public Session(NetworkStream ns, Engine e, int id) { io = new TdsStream(ns); engine = e; this.id = id; }

    public void Run() {
        var db = new Db(engine);
        try {
            while (true) {
                var m = io.ReadMessage(); if (m == null) break;
                var (type, status, data) = m.Value;
                Log.W($"#{id} <- type 0x{type:X2} status 0x{status:X2} {data.Length} bytes");
                switch (type) {
                    case PT.PreLogin: io.WriteMessage(PT.Reply, PreLoginReply(data)); break;
                    case PT.Login7: io.WriteMessage(PT.Reply, LoginReply(data, db)); break;
                    case PT.SqlBatch: {
                        var r = new Rd(data); r.SkipAllHeaders();
                        string sql = Encoding.Unicode.GetString(data, r.P, data.Length - r.P);
                        Log.W($"#{id} batch: {sql}");
                        var t = new Tokens(); db.ExecBatch(sql, t); io.WriteMessage(PT.Reply, t.ToArray()); break;
                    }
                    case PT.Rpc: { var t = new Tokens(); Rpc(data, db, t); io.WriteMessage(PT.Reply, t.ToArray()); break; }
                    case PT.TransMgr: { var t = new Tokens(); TransMgr(data, db, t); io.WriteMessage(PT.Reply, t.ToArray()); break; }
                    // An attention is only acknowledged, because the previous request has already
                    // run to its end. SQL Server cancels the running request.
                    case PT.Attention: { var t = new Tokens(); t.Done(0xFD, Tokens.DONE_ATTN, 0, 0); io.WriteMessage(PT.Reply, t.ToArray()); break; }
                    default: Log.W($"#{id} unsupported packet type 0x{type:X2}"); return;
                }
            }
        } catch (Exception ex) { Log.W($"#{id} closed: {ex.GetType().Name}: {ex.Message}"); }
        finally { db.Dispose(); }
    }

    /// <summary>
    /// The client's PRELOGIN options are ignored and encryption is always refused, whereas SQL
    /// Server negotiates from the client's request.
    /// </summary>
    static byte[] PreLoginReply(byte[] req) {
        // Options: VERSION(6) ENCRYPTION(1)=NOT_SUP INSTOPT(1)=0 THREADID(0) MARS(1)=0, then 0xFF terminator.
        var opts = new (byte tok, byte[] data)[] {
            (0x00, new byte[] { 15, 0, 0x07, 0xD0, 0, 0 }), (0x01, new byte[] { 0x02 }), (0x02, new byte[] { 0 }),
            (0x03, Array.Empty<byte>()), (0x04, new byte[] { 0 }) };
        var ms = new MemoryStream(); int off = opts.Length * 5 + 1;
        foreach (var (tok, d) in opts) { ms.WriteByte(tok); ms.WriteByte((byte)(off >> 8)); ms.WriteByte((byte)off); ms.WriteByte((byte)(d.Length >> 8)); ms.WriteByte((byte)d.Length); off += d.Length; }
        ms.WriteByte(0xFF); foreach (var (_, d) in opts) ms.Write(d);
        return ms.ToArray();
    }

    byte[] LoginReply(byte[] d, Db db) {
        var r = new Rd(d);
        r.P = 4; uint tdsVer = r.U32(); uint pkt = r.U32();
        byte flags2 = d[25]; bool integrated = (flags2 & 0x80) != 0;
        string Field(int at) { r.P = at; int ib = r.U16(), cch = r.U16(); return Encoding.Unicode.GetString(d, ib, cch * 2); }
        string host = Field(36), user = Field(40), app = Field(48), server = Field(52), lang = Field(64), database = Field(68);
        r.P = 78; int ibSspi = r.U16(), cbSspi = r.U16();
        // Password bytes are obfuscated: XOR 0xA5 then swap nibbles.
        r.P = 44; int ibPw = r.U16(), cchPw = r.U16(); var pw = new byte[cchPw * 2];
        for (int i = 0; i < pw.Length; i++) { byte b = (byte)(d[ibPw + i] ^ 0xA5); pw[i] = (byte)((b << 4) | (b >> 4)); }
        Log.W($"#{id} LOGIN7 tds=0x{tdsVer:X8} packet={pkt} host={host} user='{user}' pw.len={cchPw} app='{app}' server='{server}' db='{database}' integrated={integrated} sspi={cbSspi}B");
        var t = new Tokens();
        if (string.IsNullOrEmpty(database)) database = "master";
        // No SSPI exchange takes place. An integrated login is checked only as user and password,
        // and when Login is null any login is accepted.
        if (Login != null && Login != user + ":" + Encoding.Unicode.GetString(pw)) {
            t.Error(18456, 14, $"Login failed for user '{user}'.");
            t.Done(0xFD, Tokens.DONE_ERROR, 0, 0); return t.ToArray();
        }
        if (!db.Use(database)) {
            t.Error(4060, 11, $"Cannot open database \"{database}\" requested by the login. The login failed.");
            t.Error(18456, 14, $"Login failed for user '{(integrated ? Environment.UserName : user)}'.");
            t.Done(0xFD, Tokens.DONE_ERROR, 0, 0); return t.ToArray();
        }
        t.EnvChange(1, db.Name, "master");
        t.Info(5701, $"Changed database context to '{db.Name}'.");
        t.EnvChangeBytes(7, TypeInfo.DefaultCollation, Array.Empty<byte>());
        t.EnvChange(2, "us_english", "");
        t.Info(5703, "Changed language setting to us_english.");
        t.LoginAck();
        int size = (int)Math.Clamp(pkt == 0 ? 4096 : pkt, 512, 32767);
        t.EnvChange(4, size.ToString(), "4096");
        t.Done(0xFD, 0, 0, 0);
        var bytes = t.ToArray();
        io.PacketSize = size; // takes effect for later messages (the login reply itself is small)
        return bytes;
    }

    void Rpc(byte[] data, Db db, Tokens t) {
        var r = new Rd(data); r.SkipAllHeaders();
        while (r.More) {
            ushort nl = r.U16(); string proc; 
            // Prepare and execute-by-handle procedures are only given names here, with no handling
            // of their own. SQL Server runs them.
            if (nl == 0xFFFF) { ushort pid = r.U16(); proc = pid switch { 10 => "sp_executesql", 11 => "sp_prepare", 12 => "sp_execute", 13 => "sp_prepexec", 15 => "sp_unprepare", _ => "procid:" + pid }; }
            else proc = r.Ucs2(nl);
            r.U16(); // option flags
            var ps = new List<RpcParam>();
            while (r.More && r.B[r.P] != 0x80 && r.B[r.P] != 0xFF && r.B[r.P] != 0xFE) {
                var p = new RpcParam { Name = r.BVarChar(), Status = r.U8() };
                p.Type = TypeInfo.Read(r); p.Value = p.Type.ReadValue(r); ps.Add(p);
            }
            Log.W($"#{id} RPC {proc}(" + string.Join(", ", ps.Select(p => $"{p.Name}{(p.IsOutput ? " OUT" : "")}:0x{p.Type.T:X2}/{p.Type.Len}={Show(p.Value)}")) + ")");
            db.ExecRpc(proc, ps, t);
            if (r.More) r.P++; // batch separator
        }
    }
    static string Show(object v) => v == null ? "NULL" : v is string s ? "'" + (s.Length > 60 ? s[..60] + "…" : s) + "'" : v is byte[] b ? $"0x[{b.Length}]" : Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);

    void TransMgr(byte[] data, Db db, Tokens t) {
        var r = new Rd(data); r.SkipAllHeaders(); ushort req = r.U16();
        Log.W($"#{id} TM request {req}");
        var desc = BitConverter.GetBytes(db.TxId);
        switch (req) {
            case 5: db.Begin(); t.EnvChangeBytes(8, BitConverter.GetBytes(db.TxId), Array.Empty<byte>()); break;       // TM_BEGIN_XACT
            case 7: db.Commit(); t.EnvChangeBytes(9, Array.Empty<byte>(), desc); break;                                // TM_COMMIT_XACT
            case 8: db.Rollback(); t.EnvChangeBytes(10, Array.Empty<byte>(), desc); break;                             // TM_ROLLBACK_XACT
            case 0: t.EnvChangeBytes(16, Array.Empty<byte>(), Array.Empty<byte>()); break;                             // TM_GET_DTC_ADDRESS: none
            default: t.Error(8509, 16, $"Transaction request {req} is not supported by the stand-in."); t.Done(0xFD, Tokens.DONE_ERROR, 0, 0); return;
        }
        t.Done(0xFD, 0, 0, 0);
    }
}
