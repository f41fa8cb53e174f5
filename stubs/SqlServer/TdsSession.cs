// Stand-in for SQL Server (not the real server): one client connection speaking TDS 7.4
// (pre-login without encryption, SQL login, SQL batches, RPC sp_executesql, attention).
using System.Net.Sockets;
using System.Numerics;
using System.Text;

namespace SqlServerStandIn
{
    class TdsSession
    {
        readonly TcpClient client;
        readonly NetworkStream net;
        int packetSize = 4096;
        byte packetId;
        Engine engine;
        string loginDb;

        public TdsSession(TcpClient client) { this.client = client; net = client.GetStream(); }

        public void Run()
        {
            try
            {
                while (true)
                {
                    var (type, status, msg) = ReadMessage();
                    if (msg == null) break;
                    if ((status & 0x18) != 0 && engine != null) engine.Use(loginDb, null);   // reset connection (pooling)
                    switch (type)
                    {
                        case 0x12: PreLogin(); break;
                        case 0x10: if (!Login(msg)) return; break;
                        case 0x01: Batch(msg); break;
                        case 0x03: Rpc(msg); break;
                        case 0x0E: TransactionManager(msg); break;
                        case 0x06: var w = new TokenWriter(); w.Done(0x20, 0, 0); Send(w); break;
                        default: return;
                    }
                }
            }
            catch (IOException) { }
            catch (SocketException) { }
            catch (Exception e) { Console.Error.WriteLine("session: " + e); }
            finally { engine?.Dispose(); client.Close(); }
        }

        (int, int, byte[]) ReadMessage()
        {
            var body = new MemoryStream();
            var head = new byte[8];
            int type = 0, status = 0;
            while (true)
            {
                if (!ReadExact(head, 8)) return (0, 0, null);
                type = head[0];
                status |= head[1];
                int len = (head[2] << 8) | head[3];
                var part = new byte[len - 8];
                if (!ReadExact(part, part.Length)) return (0, 0, null);
                body.Write(part);
                if ((head[1] & 1) != 0) return (type, status, body.ToArray());
            }
        }

        bool ReadExact(byte[] buf, int n)
        {
            int got = 0;
            while (got < n)
            {
                int r = net.Read(buf, got, n - got);
                if (r <= 0) return false;
                got += r;
            }
            return true;
        }

        void Send(TokenWriter w) => SendPacket(4, w.ToArray());

        void SendPacket(byte type, byte[] data)
        {
            int max = packetSize - 8, pos = 0;
            do
            {
                int n = Math.Min(max, data.Length - pos);
                var p = new byte[n + 8];
                p[0] = type;
                p[1] = (byte)(pos + n >= data.Length ? 1 : 0);
                p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8);
                p[4] = 0; p[5] = 52;
                p[6] = ++packetId;
                Array.Copy(data, pos, p, 8, n);
                net.Write(p);
                pos += n;
            } while (pos < data.Length);
        }

        void PreLogin()
        {
            // options: VERSION, ENCRYPTION = NOT_SUP, INSTOPT = 0, THREADID, MARS = 0
            var opts = new (byte, byte[])[] {
                (0, new byte[] { 15, 0, 0x07, 0xD0, 0, 0 }), (1, new byte[] { 2 }), (2, new byte[] { 0 }),
                (3, new byte[0]), (4, new byte[] { 0 }) };
            var ms = new MemoryStream();
            int offset = opts.Length * 5 + 1;
            foreach (var (tok, data) in opts)
            {
                ms.WriteByte(tok);
                ms.WriteByte((byte)(offset >> 8)); ms.WriteByte((byte)offset);
                ms.WriteByte((byte)(data.Length >> 8)); ms.WriteByte((byte)data.Length);
                offset += data.Length;
            }
            ms.WriteByte(0xFF);
            foreach (var (_, data) in opts) ms.Write(data);
            SendPacket(4, ms.ToArray());
        }

        static string LoginString(byte[] m, int at)
        {
            int off = BitConverter.ToUInt16(m, at), len = BitConverter.ToUInt16(m, at + 2);
            return Encoding.Unicode.GetString(m, off, len * 2);
        }

        bool Login(byte[] m)
        {
            int requested = (int)BitConverter.ToUInt32(m, 8);
            string user = LoginString(m, 40), db = LoginString(m, 68);
            int poff = BitConverter.ToUInt16(m, 44), plen = BitConverter.ToUInt16(m, 46);
            var pw = new byte[plen * 2];
            for (int i = 0; i < pw.Length; i++)
            {
                int b = m[poff + i] ^ 0xA5;
                pw[i] = (byte)(((b & 0x0F) << 4) | (b >> 4));
            }
            string password = Encoding.Unicode.GetString(pw);
            var w = new TokenWriter();
            if (!Program.Logins.TryGetValue(user, out var expected) || expected != password)
            {
                w.Error(18456, 14, "Login failed for user '" + user + "'.", 1);
                w.Done(2, 0, 0);
                Send(w);
                return false;
            }
            if (db.Length == 0) db = "master";
            engine = new Engine();
            if (!engine.Use(db, null))
            {
                w.Error(4060, 11, "Cannot open database \"" + db + "\" requested by the login. The login failed.", 1);
                w.Error(18456, 14, "Login failed for user '" + user + "'.", 1);
                w.Done(2, 0, 0);
                Send(w);
                return false;
            }
            loginDb = db;
            int newSize = requested >= 512 && requested <= 32767 ? requested : 4096;
            w.EnvChange(1, db, "master");
            w.CollationEnvChange();
            w.LoginAck();
            w.EnvChange(4, newSize.ToString(), packetSize.ToString());
            w.Done(0, 0, 0);
            Send(w);
            packetSize = newSize;
            return true;
        }

        static int SkipAllHeaders(byte[] m) => m.Length >= 4 ? (int)BitConverter.ToUInt32(m, 0) : 0;

        void Batch(byte[] m)
        {
            int start = SkipAllHeaders(m);
            string sql = Encoding.Unicode.GetString(m, start, m.Length - start);
            var w = new TokenWriter();
            engine.Execute(sql, new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase), w, false);
            Send(w);
        }

        void TransactionManager(byte[] m)
        {
            int p = SkipAllHeaders(m);
            int req = BitConverter.ToUInt16(m, p);
            var w = new TokenWriter();
            string sql = req == 5 ? "BEGIN" : req == 7 ? "COMMIT" : req == 8 ? "ROLLBACK" : null;
            if (sql != null) engine.Raw(sql);
            if (req == 5) w.TranEnvChange(8, true);
            else if (req == 7 || req == 8) w.TranEnvChange((byte)(req == 7 ? 9 : 10), false);
            w.Done(0, 0, 0);
            Send(w);
        }

        void Rpc(byte[] m)
        {
            var r = new Reader(m) { Pos = SkipAllHeaders(m) };
            int nameLen = r.U16();
            string proc = nameLen == 0xFFFF ? (r.U16() == 10 ? "sp_executesql" : "?") : r.Str(nameLen);
            r.U16(); // option flags
            var values = new List<(string, object)>();
            while (r.Pos < m.Length && m[r.Pos] != 0xFF && m[r.Pos] != 0x80)
            {
                string name = r.Str(r.U8());
                r.U8(); // status
                values.Add((name, r.TypedValue()));
            }
            var w = new TokenWriter();
            if (!proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) || values.Count == 0)
            {
                w.Error(2812, 16, "Could not find stored procedure '" + proc + "'.", 1);
                w.Done(2, 0, 0);
                Send(w);
                return;
            }
            var pars = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            for (int i = 2; i < values.Count; i++) pars[values[i].Item1.TrimStart('@')] = values[i].Item2;
            engine.Execute(values[0].Item2 as string ?? "", pars, w, true);
            Send(w);
        }
    }

    // Reads RPC parameter TYPE_INFO and values.
    class Reader
    {
        readonly byte[] b;
        public int Pos;
        public Reader(byte[] b) { this.b = b; }
        public int U8() => b[Pos++];
        public int U16() { int v = BitConverter.ToUInt16(b, Pos); Pos += 2; return v; }
        public int I32() { int v = BitConverter.ToInt32(b, Pos); Pos += 4; return v; }
        public byte[] Bytes(int n) { var r = new byte[n]; Array.Copy(b, Pos, r, 0, n); Pos += n; return r; }
        public string Str(int chars) => Encoding.Unicode.GetString(Bytes(chars * 2));

        byte[] Plp()
        {
            ulong total = BitConverter.ToUInt64(b, Pos); Pos += 8;
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            for (int n; (n = I32()) != 0;) ms.Write(Bytes(n));
            return ms.ToArray();
        }

        public object TypedValue()
        {
            int type = U8();
            switch (type)
            {
                case 0x30: return (long)U8();
                case 0x34: return (long)(short)U16();
                case 0x38: return (long)I32();
                case 0x7F: { long v = BitConverter.ToInt64(b, Pos); Pos += 8; return v; }
                case 0x32: return (long)U8();
                case 0x3E: { double v = BitConverter.ToDouble(b, Pos); Pos += 8; return v; }
                case 0x3B: { double v = BitConverter.ToSingle(b, Pos); Pos += 4; return v; }
                case 0x3C: return Money(8);
                case 0x7A: return Money(4);
                case 0x3D: return DateTimeValue(8);
                case 0x3A: return DateTimeValue(4);
            }
            if (type == 0x26 || type == 0x68 || type == 0x6D || type == 0x6E || type == 0x6F || type == 0x24)
            {
                U8(); // max length
                int len = U8();
                if (len == 0) return null;
                switch (type)
                {
                    case 0x26: case 0x68:
                        { long v = len == 1 ? b[Pos] : len == 2 ? BitConverter.ToInt16(b, Pos) : len == 4 ? BitConverter.ToInt32(b, Pos) : BitConverter.ToInt64(b, Pos); Pos += len; return v; }
                    case 0x6D: { double v = len == 4 ? BitConverter.ToSingle(b, Pos) : BitConverter.ToDouble(b, Pos); Pos += len; return v; }
                    case 0x6E: return Money(len);
                    case 0x6F: return DateTimeValue(len);
                    default: return new Guid(Bytes(16));
                }
            }
            if (type == 0x6A || type == 0x6C)
            {
                U8(); U8(); int scale = U8();
                int len = U8();
                if (len == 0) return null;
                bool positive = U8() == 1;
                var mag = new BigInteger(Bytes(len - 1), isUnsigned: true);
                decimal d = (decimal)mag / (decimal)Math.Pow(10, scale);
                return positive ? d : -d;
            }
            if (type == 0x28 || type == 0x29 || type == 0x2A || type == 0x2B)
            {
                int scale = type == 0x28 ? 0 : U8();
                int len = U8();
                if (len == 0) return null;
                int timeLen = type == 0x28 ? 0 : scale <= 2 ? 3 : scale <= 4 ? 4 : 5;
                var raw = Bytes(len);
                long ticks = 0;
                for (int i = timeLen - 1; i >= 0; i--) ticks = ticks * 256 + raw[i];
                var time = TimeSpan.FromTicks(ticks * (long)Math.Pow(10, 7 - scale));
                if (type == 0x29) return DateTime.MinValue + time;
                int days = raw[timeLen] | raw[timeLen + 1] << 8 | raw[timeLen + 2] << 16;
                return new DateTime(1, 1, 1).AddDays(days) + time;
            }
            if (type == 0xE7 || type == 0xEF || type == 0xA7 || type == 0xAF || type == 0xA5 || type == 0xAD)
            {
                int max = U16();
                bool text = type != 0xA5 && type != 0xAD;
                if (text) Bytes(5); // collation
                byte[] data;
                if (max == 0xFFFF) data = Plp();
                else { int len = U16(); data = len == 0xFFFF ? null : Bytes(len); }
                if (data == null) return null;
                if (!text) return data;
                return type == 0xE7 || type == 0xEF ? Encoding.Unicode.GetString(data) : Encoding.Latin1.GetString(data);
            }
            if (type == 0x63 || type == 0x23 || type == 0x22)
            {
                I32();
                if (type != 0x22) Bytes(5);
                int len = I32();
                if (len < 0) return null;
                var data = Bytes(len);
                return type == 0x63 ? Encoding.Unicode.GetString(data) : type == 0x23 ? Encoding.Latin1.GetString(data) : data;
            }
            throw new NotSupportedException("parameter type 0x" + type.ToString("X2"));
        }

        decimal Money(int len)
        {
            long v;
            if (len == 4) v = BitConverter.ToInt32(b, Pos);
            else v = ((long)BitConverter.ToInt32(b, Pos) << 32) | BitConverter.ToUInt32(b, Pos + 4);
            Pos += len;
            return v / 10000m;
        }

        DateTime DateTimeValue(int len)
        {
            DateTime baseDate = new DateTime(1900, 1, 1);
            DateTime r = len == 4
                ? baseDate.AddDays(BitConverter.ToUInt16(b, Pos)).AddMinutes(BitConverter.ToUInt16(b, Pos + 2))
                : baseDate.AddDays(BitConverter.ToInt32(b, Pos)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, Pos + 4) / 0.3));
            Pos += len;
            return r;
        }
    }
}
