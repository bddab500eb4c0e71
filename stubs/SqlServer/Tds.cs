// Stand-in for SQL Server, wire level: TDS 7.4 framing, token writing and value (de)serialisation.
using System.Buffers.Binary;
using System.Text;

namespace SqlStandIn;

public static class PT { // packet types
    public const byte SqlBatch = 0x01, Rpc = 0x03, Reply = 0x04, Attention = 0x06, TransMgr = 0x0E, Login7 = 0x10, Sspi = 0x11, PreLogin = 0x12;
}

public sealed class TdsStream {
    readonly Stream s; byte packetId = 1;
    public int PacketSize = 4096;
    public TdsStream(Stream s) { this.s = s; }

    void ReadExact(byte[] b, int off, int n) {
        while (n > 0) { int r = s.Read(b, off, n); if (r <= 0) throw new EndOfStreamException(); off += r; n -= r; }
    }
    /// Reads one message (all packets up to EOM). Returns null at clean end of stream.
    public (byte type, byte status, byte[] data)? ReadMessage() {
        var ms = new MemoryStream(); byte type = 0, status0 = 0; bool first = true;
        var h = new byte[8];
        while (true) {
            try { ReadExact(h, 0, 8); } catch (EndOfStreamException) { if (first) return null; throw; }
            int len = (h[2] << 8) | h[3];
            var body = new byte[len - 8]; ReadExact(body, 0, body.Length);
            if (first) { type = h[0]; status0 = h[1]; first = false; }
            ms.Write(body, 0, body.Length);
            if ((h[1] & 0x01) != 0) return (type, status0, ms.ToArray());
        }
    }
    public void WriteMessage(byte type, byte[] payload) {
        int max = PacketSize - 8, off = 0;
        do {
            int n = Math.Min(max, payload.Length - off); bool last = off + n >= payload.Length;
            var p = new byte[n + 8];
            p[0] = type; p[1] = (byte)(last ? 1 : 0); p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8);
            // Bytes 4 and 5 carry a fixed SPID and byte 7 a zero window in every packet, while SQL
            // Server writes the session's own SPID there.
            p[4] = 0; p[5] = 51; p[6] = packetId++; p[7] = 0;
            Buffer.BlockCopy(payload, off, p, 8, n); s.Write(p, 0, p.Length); off += n;
        } while (off < payload.Length);
        s.Flush();
    }
}

/// Little-endian reader over a message body.
public sealed class Rd {
    public readonly byte[] B; public int P;
    public Rd(byte[] b, int p = 0) { B = b; P = p; }
    public bool More => P < B.Length;
    public byte U8() => B[P++];
    public ushort U16() { var v = BinaryPrimitives.ReadUInt16LittleEndian(B.AsSpan(P)); P += 2; return v; }
    public uint U32() { var v = BinaryPrimitives.ReadUInt32LittleEndian(B.AsSpan(P)); P += 4; return v; }
    public ulong U64() { var v = BinaryPrimitives.ReadUInt64LittleEndian(B.AsSpan(P)); P += 8; return v; }
    public byte[] Bytes(int n) { var r = B.AsSpan(P, n).ToArray(); P += n; return r; }
    public string Ucs2(int chars) { var r = Encoding.Unicode.GetString(B, P, chars * 2); P += chars * 2; return r; }
    public string BVarChar() => Ucs2(U8());
    /// ALL_HEADERS (TDS 7.2+): returns transaction descriptor if present.
    public ulong SkipAllHeaders() {
        int start = P; uint total = U32(); ulong tx = 0;
        while (P < start + total) { int hs = P; uint hl = U32(); ushort ht = U16(); if (ht == 2) tx = U64(); P = hs + (int)hl; }
        P = start + (int)total; return tx;
    }
}

/// Describes a TDS TYPE_INFO (only the types this stand-in uses).
public sealed class TypeInfo {
    public byte T; public int Len; public byte Prec, Scale; public byte[] Coll;
    public static readonly byte[] DefaultCollation = { 0x04, 0x08, 0xD0, 0x00, 0x00 }; // Chinese_PRC_CI_AS (LCID 0x0804, cp936)
    public const byte INTN = 0x26, BITN = 0x68, DECN = 0x6A, NUMN = 0x6C, FLTN = 0x6D, MONEYN = 0x6E, DTN = 0x6F,
        DATEN = 0x28, TIMEN = 0x29, DT2N = 0x2A, DTON = 0x2B, GUID = 0x24, BIGVARCHR = 0xA7, BIGCHAR = 0xAF,
        NVARCHAR = 0xE7, NCHAR = 0xEF, BIGVARBIN = 0xA5, BIGBIN = 0xAD, TEXT = 0x23, NTEXT = 0x63, IMAGE = 0x22,
        INT1 = 0x30, BIT = 0x32, INT2 = 0x34, INT4 = 0x38, INT8 = 0x7F, FLT8 = 0x3E, FLT4 = 0x3B, DATETIME = 0x3D, MONEY = 0x3C, MONEY4 = 0x7A, DATETIM4 = 0x3A;
    public bool IsPlp => (T == NVARCHAR || T == BIGVARCHR || T == BIGVARBIN) && Len == 0xFFFF;

    public static TypeInfo Read(Rd r) {
        var t = new TypeInfo { T = r.U8() };
        switch (t.T) {
            case INTN: case BITN: case FLTN: case MONEYN: case DTN: case GUID: t.Len = r.U8(); break;
            case DECN: case NUMN: t.Len = r.U8(); t.Prec = r.U8(); t.Scale = r.U8(); break;
            case DATEN: break;
            case TIMEN: case DT2N: case DTON: t.Scale = r.U8(); break;
            case BIGVARCHR: case BIGCHAR: case NVARCHAR: case NCHAR: t.Len = r.U16(); t.Coll = r.Bytes(5); break;
            case BIGVARBIN: case BIGBIN: t.Len = r.U16(); break;
            case TEXT: case NTEXT: t.Len = (int)r.U32(); t.Coll = r.Bytes(5); break;
            case IMAGE: t.Len = (int)r.U32(); break;
            case INT1: case BIT: t.Len = 1; break; case INT2: t.Len = 2; break;
            case INT4: case FLT4: case DATETIM4: case MONEY4: t.Len = 4; break;
            case INT8: case FLT8: case DATETIME: case MONEY: t.Len = 8; break;
            default: throw new NotSupportedException($"TDS type 0x{t.T:X2}");
        }
        return t;
    }
    public void Write(BinaryWriter w) {
        w.Write(T);
        switch (T) {
            case INTN: case BITN: case FLTN: case MONEYN: case DTN: case GUID: w.Write((byte)Len); break;
            case DECN: case NUMN: w.Write((byte)Len); w.Write(Prec); w.Write(Scale); break;
            case NVARCHAR: case NCHAR: case BIGVARCHR: case BIGCHAR: w.Write((ushort)Len); w.Write(Coll ?? DefaultCollation); break;
            case BIGVARBIN: case BIGBIN: w.Write((ushort)Len); break;
            // Only these type families can be written here, and any other type throws, while SQL
            // Server can describe every column type in its metadata.
            default: throw new NotSupportedException($"write TDS type 0x{T:X2}");
        }
    }
    static Encoding Enc(byte[] coll) => coll != null && coll[0] == 0x04 && coll[1] == 0x08 ? Encoding.GetEncoding(936) : Encoding.GetEncoding(1252);

    static byte[] ReadPlp(Rd r) {
        ulong total = r.U64(); if (total == ulong.MaxValue) return null;
        var ms = new MemoryStream();
        while (true) { uint n = r.U32(); if (n == 0) break; ms.Write(r.B, r.P, (int)n); r.P += (int)n; }
        return ms.ToArray();
    }
    /// Reads a value (RPC parameter) of this type; returns a CLR object or null.
    public object ReadValue(Rd r) {
        switch (T) {
            case INTN: case INT1: case INT2: case INT4: case INT8: {
                int n = T == INTN ? r.U8() : Len; if (n == 0) return null;
                return n switch { 1 => (object)(int)r.U8(), 2 => (int)(short)r.U16(), 4 => (int)r.U32(), _ => (long)r.U64() };
            }
            case BITN: case BIT: { int n = T == BITN ? r.U8() : 1; if (n == 0) return null; return r.U8() != 0; }
            case FLTN: case FLT8: case FLT4: { int n = T == FLTN ? r.U8() : Len; if (n == 0) return null;
                return n == 4 ? (double)BitConverter.Int32BitsToSingle((int)r.U32()) : BitConverter.Int64BitsToDouble((long)r.U64()); }
            case DECN: case NUMN: {
                int n = r.U8(); if (n == 0) return null; bool pos = r.U8() == 1;
                var mag = new byte[16]; Array.Copy(r.B, r.P, mag, 0, n - 1); r.P += n - 1;
                var d = new decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), !pos, Scale);
                return d;
            }
            case MONEYN: case MONEY: case MONEY4: { int n = T == MONEYN ? r.U8() : Len; if (n == 0) return null;
                long v = n == 4 ? (int)r.U32() : ((long)(int)r.U32() << 32) | r.U32(); return v / 10000m; }
            case DTN: case DATETIME: case DATETIM4: {
                int n = T == DTN ? r.U8() : Len; if (n == 0) return null;
                if (n == 4) { int days = r.U16(), mins = r.U16(); return new DateTime(1900, 1, 1).AddDays(days).AddMinutes(mins); }
                int d = (int)r.U32(); uint ticks = r.U32(); return new DateTime(1900, 1, 1).AddDays(d).AddMilliseconds(Math.Round(ticks * 10 / 3.0));
            }
            case DATEN: { int n = r.U8(); if (n == 0) return null; int days = r.U8() | (r.U8() << 8) | (r.U8() << 16); return new DateTime(1, 1, 1).AddDays(days); }
            case DT2N: case TIMEN: case DTON: {
                int n = r.U8(); if (n == 0) return null; int tl = Scale <= 2 ? 3 : Scale <= 4 ? 4 : 5;
                ulong t = 0; for (int i = 0; i < tl; i++) t |= (ulong)r.U8() << (8 * i);
                long ticks = (long)t * (long)Math.Pow(10, 7 - Scale);
                if (T == TIMEN) return TimeSpan.FromTicks(ticks);
                int days = r.U8() | (r.U8() << 8) | (r.U8() << 16); var dt = new DateTime(1, 1, 1).AddDays(days).AddTicks(ticks);
                if (T == DTON) { short off = (short)r.U16(); return new DateTimeOffset(dt.AddMinutes(off), TimeSpan.FromMinutes(off)); }
                return dt;
            }
            case GUID: { int n = r.U8(); if (n == 0) return null; return new Guid(r.Bytes(16)); }
            case BIGVARCHR: case BIGCHAR: case NVARCHAR: case NCHAR: case BIGVARBIN: case BIGBIN: {
                byte[] raw;
                if (Len == 0xFFFF) raw = ReadPlp(r); else { int n = r.U16(); raw = n == 0xFFFF ? null : r.Bytes(n); }
                if (raw == null) return null;
                if (T == NVARCHAR || T == NCHAR) return Encoding.Unicode.GetString(raw);
                if (T == BIGVARCHR || T == BIGCHAR) return Enc(Coll).GetString(raw);
                return raw;
            }
            case TEXT: case NTEXT: case IMAGE: {
                int n = (int)r.U32(); if (n == -1) return null; var raw = r.Bytes(n);   // RPC form: 4-byte length
                return T == NTEXT ? Encoding.Unicode.GetString(raw) : T == TEXT ? Enc(Coll).GetString(raw) : raw;
            }
        }
        throw new NotSupportedException($"value of TDS type 0x{T:X2}");
    }

    /// Writes a value in ROW / RETURNVALUE form.
    public void WriteValue(BinaryWriter w, object v) {
        if (v is DBNull) v = null;
        switch (T) {
            case INTN:
                if (v == null) { w.Write((byte)0); return; }
                w.Write((byte)Len); long l = Convert.ToInt64(v);
                if (Len == 1) w.Write((byte)l); else if (Len == 2) w.Write((short)l); else if (Len == 4) w.Write((int)l); else w.Write(l); return;
            case BITN: if (v == null) { w.Write((byte)0); return; } w.Write((byte)1); w.Write((byte)(Convert.ToBoolean(v is string s0 ? (object)(s0 != "0" && s0 != "false") : v) ? 1 : 0)); return;
            // A non-null float always goes out as 8 bytes whatever Len says, while SQL Server
            // sends a FLTN value at its declared length.
            case FLTN: if (v == null) { w.Write((byte)0); return; } w.Write((byte)8); w.Write(Convert.ToDouble(v)); return;
            case DECN: case NUMN: {
                if (v == null) { w.Write((byte)0); return; }
                decimal d = Math.Round(Convert.ToDecimal(v, System.Globalization.CultureInfo.InvariantCulture), Scale);
                var bits = decimal.GetBits(d); int sc = (bits[3] >> 16) & 0xFF;
                var mag = new System.Numerics.BigInteger(new byte[] { }.Concat(BitConverter.GetBytes(bits[0])).Concat(BitConverter.GetBytes(bits[1])).Concat(BitConverter.GetBytes(bits[2])).Concat(new byte[] { 0 }).ToArray());
                mag *= System.Numerics.BigInteger.Pow(10, Scale - sc);
                var mb = mag.ToByteArray(); var outb = new byte[16]; Array.Copy(mb, outb, Math.Min(16, mb.Length));
                w.Write((byte)17); w.Write((byte)(d < 0 ? 0 : 1)); w.Write(outb); return;
            }
            case DTN: {
                if (v == null) { w.Write((byte)0); return; }
                var dt = v is DateTime x ? x : DateTime.Parse(Convert.ToString(v), System.Globalization.CultureInfo.InvariantCulture);
                var b = new DateTime(1900, 1, 1); int days = (int)(dt.Date - b).TotalDays;
                uint ticks = (uint)Math.Round((dt - dt.Date).TotalMilliseconds * 0.3);
                // A non-null DTN value always goes out as an 8-byte datetime whatever Len says,
                // while SQL Server sends a 4-byte smalldatetime when the declared length is 4.
                w.Write((byte)8); w.Write(days); w.Write(ticks); return;
            }
            case GUID: if (v == null) { w.Write((byte)0); return; } w.Write((byte)16); w.Write((v is Guid g ? g : Guid.Parse(v.ToString())).ToByteArray()); return;
            case NVARCHAR: case NCHAR: case BIGVARCHR: case BIGCHAR: case BIGVARBIN: case BIGBIN: {
                byte[] raw = v == null ? null : v is byte[] bb ? bb
                    : (T == NVARCHAR || T == NCHAR) ? Encoding.Unicode.GetBytes(Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture))
                    : Enc(Coll).GetBytes(Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture));
                if (Len == 0xFFFF) { // PLP
                    if (raw == null) { w.Write(ulong.MaxValue); return; }
                    w.Write((ulong)raw.Length); if (raw.Length > 0) { w.Write((uint)raw.Length); w.Write(raw); } w.Write(0u); return;
                }
                if (raw == null) { w.Write((ushort)0xFFFF); return; }
                w.Write((ushort)raw.Length); w.Write(raw); return;
            }
        }
        throw new NotSupportedException($"write value of TDS type 0x{T:X2}");
    }
}

/// Builds a token stream for one reply message.
public sealed class Tokens {
    readonly MemoryStream ms = new(); public readonly BinaryWriter W;
    public Tokens() { W = new BinaryWriter(ms, Encoding.Unicode); }
    public byte[] ToArray() => ms.ToArray();
    void BVarChar(BinaryWriter w, string s) { w.Write((byte)s.Length); w.Write(Encoding.Unicode.GetBytes(s)); }
    void USVarChar(BinaryWriter w, string s) { w.Write((ushort)s.Length); w.Write(Encoding.Unicode.GetBytes(s)); }
    byte[] Sub(Action<BinaryWriter> f) { var m = new MemoryStream(); var w = new BinaryWriter(m); f(w); return m.ToArray(); }

    public void EnvChange(byte type, string nv, string ov) {
        var b = Sub(w => { w.Write(type); BVarChar(w, nv); BVarChar(w, ov); });
        W.Write((byte)0xE3); W.Write((ushort)b.Length); W.Write(b);
    }
    public void EnvChangeBytes(byte type, byte[] nv, byte[] ov) {
        var b = Sub(w => { w.Write(type); w.Write((byte)nv.Length); w.Write(nv); w.Write((byte)ov.Length); w.Write(ov); });
        W.Write((byte)0xE3); W.Write((ushort)b.Length); W.Write(b);
    }
    public void LoginAck() {
        // The TDS version and server version bytes are fixed here whatever the login asked for,
        // while SQL Server acknowledges the version it settles on with the client.
        var b = Sub(w => { w.Write((byte)1); w.Write(new byte[] { 0x74, 0x00, 0x00, 0x04 }); BVarChar(w, "Microsoft SQL Server"); w.Write(new byte[] { 15, 0, 0x07, 0xD0 }); });
        W.Write((byte)0xAD); W.Write((ushort)b.Length); W.Write(b);
    }
    void Msg(byte tok, int number, byte cls, string text, string proc, int line) {
        // State is always 1 and the server name a fixed string, while SQL Server sends the real
        // error state and its own server name.
        var b = Sub(w => { w.Write(number); w.Write((byte)1); w.Write(cls); USVarChar(w, text); BVarChar(w, "EMP-STANDIN"); BVarChar(w, proc ?? ""); w.Write(line); });
        W.Write(tok); W.Write((ushort)b.Length); W.Write(b);
    }
    public void Error(int number, byte cls, string text, string proc = null, int line = 1) => Msg(0xAA, number, cls, text, proc, line);
    public void Info(int number, string text) => Msg(0xAB, number, 0, text, null, 1);
    public const ushort DONE_MORE = 0x1, DONE_ERROR = 0x2, DONE_COUNT = 0x10, DONE_ATTN = 0x20;
    public void Done(byte tok, ushort status, ushort curCmd, long rows) { W.Write(tok); W.Write(status); W.Write(curCmd); W.Write(rows); }
    public void ColMetadata(IList<(string name, TypeInfo ti)> cols) {
        W.Write((byte)0x81); W.Write((ushort)cols.Count);
        // Every column gets user type 0 and one fixed flags word, so all columns look alike to the
        // client, while SQL Server sends each column's own flags.
        foreach (var (name, ti) in cols) { W.Write(0u); W.Write((ushort)0x0009 /*nullable|updatable-unknown*/); ti.Write(W); BVarChar(W, name); }
    }
    public void Row(IList<(string name, TypeInfo ti)> cols, object[] vals) {
        W.Write((byte)0xD1); for (int i = 0; i < cols.Count; i++) cols[i].ti.WriteValue(W, vals[i]);
    }
    public void ReturnStatus(int v) { W.Write((byte)0x79); W.Write(v); }
    public void ReturnValue(ushort ordinal, string name, TypeInfo ti, object v) {
        W.Write((byte)0xAC); W.Write(ordinal); BVarChar(W, name); W.Write((byte)1); W.Write(0u); W.Write((ushort)0x0001); ti.Write(W); ti.WriteValue(W, v);
    }
}
