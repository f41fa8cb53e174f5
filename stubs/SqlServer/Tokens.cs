// Stand-in for SQL Server (not the real server): writes the TDS 7.4 response tokens.
using System.Numerics;
using System.Text;

namespace SqlServerStandIn
{
    enum Kind { Int, Bit, Float, Money, Decimal, DateTime, Guid, Text, Binary }

    class Column
    {
        public string Name;
        public Kind Kind;
        public int Size = 4;        // Int: 1/2/4/8 bytes
        public byte Scale;          // Decimal
        public byte Precision = 38;
        public bool Max;            // nvarchar(max) / varbinary(max)
        public int Pad;             // char(n): pad to n
    }

    class TokenWriter
    {
        readonly MemoryStream ms = new MemoryStream();
        public byte[] ToArray() => ms.ToArray();

        void B(int v) => ms.WriteByte((byte)v);
        void U16(int v) { B(v); B(v >> 8); }
        void I32(int v) => ms.Write(BitConverter.GetBytes(v));
        void I64(long v) => ms.Write(BitConverter.GetBytes(v));
        void BVarChar(string s) { B(s.Length); ms.Write(Encoding.Unicode.GetBytes(s)); }
        void UsVarChar(string s) { U16(s.Length); ms.Write(Encoding.Unicode.GetBytes(s)); }
        static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

        // token with a 2-byte length: body written by f
        void Sized(int token, Action f)
        {
            B(token);
            long at = ms.Position;
            U16(0);
            f();
            long end = ms.Position;
            ms.Position = at;
            U16((int)(end - at - 2));
            ms.Position = end;
        }

        public void Error(int number, int cls, string text, int state, bool info = false) => Sized(info ? 0xAB : 0xAA, () =>
        {
            I32(number); B(state); B(cls); UsVarChar(text); BVarChar("SQLEXPRESS"); BVarChar(""); I32(1);
        });

        public void Done(int status, int curCmd, long count, int token = 0xFD) { B(token); U16(status); U16(curCmd); I64(count); }
        public void ReturnStatus(int v) { B(0x79); I32(v); }

        public void EnvChange(int type, string newValue, string oldValue) => Sized(0xE3, () => { B(type); BVarChar(newValue); BVarChar(oldValue); });
        public void CollationEnvChange() => Sized(0xE3, () => { B(7); B(5); ms.Write(Collation); B(0); });
        public void TranEnvChange(byte type, bool begin) => Sized(0xE3, () =>
        {
            B(type);
            if (begin) { B(8); I64(1); B(0); } else { B(0); B(8); I64(1); }
        });

        public void LoginAck() => Sized(0xAD, () =>
        {
            B(1); B(0x74); B(0); B(0); B(4);
            BVarChar("Microsoft SQL Server");
            B(15); B(0); B(0x07); B(0xD0);
        });

        public void ColMetadata(List<Column> cols)
        {
            B(0x81); U16(cols.Count);
            foreach (var c in cols)
            {
                I32(0); U16(1); // user type, flags: nullable
                switch (c.Kind)
                {
                    case Kind.Int: B(0x26); B(c.Size); break;
                    case Kind.Bit: B(0x68); B(1); break;
                    case Kind.Float: B(0x6D); B(8); break;
                    case Kind.Money: B(0x6E); B(8); break;
                    case Kind.Decimal: B(0x6A); B(17); B(c.Precision); B(c.Scale); break;
                    case Kind.DateTime: B(0x6F); B(8); break;
                    case Kind.Guid: B(0x24); B(16); break;
                    case Kind.Text: B(0xE7); U16(c.Max ? 0xFFFF : 8000); ms.Write(Collation); break;
                    case Kind.Binary: B(0xA5); U16(c.Max ? 0xFFFF : 8000); break;
                }
                BVarChar(c.Name);
            }
        }

        public void Row(List<Column> cols, object[] values)
        {
            B(0xD1);
            for (int i = 0; i < cols.Count; i++)
            {
                var c = cols[i];
                object v = values[i];
                switch (c.Kind)
                {
                    case Kind.Int:
                        if (v == null) { B(0); break; }
                        long l = (long)v;
                        B(c.Size);
                        if (c.Size == 1) B((int)l); else if (c.Size == 2) U16((int)l); else if (c.Size == 4) I32((int)l); else I64(l);
                        break;
                    case Kind.Bit: if (v == null) B(0); else { B(1); B((bool)v ? 1 : 0); } break;
                    case Kind.Float: if (v == null) B(0); else { B(8); ms.Write(BitConverter.GetBytes((double)v)); } break;
                    case Kind.Money:
                        if (v == null) { B(0); break; }
                        long mv = (long)Math.Round((decimal)v * 10000m);
                        B(8); I32((int)(mv >> 32)); I32((int)mv);
                        break;
                    case Kind.Decimal:
                        if (v == null) { B(0); break; }
                        decimal d = Math.Round((decimal)v, c.Scale);
                        var mag = new BigInteger(Math.Abs(d) * (decimal)Math.Pow(10, c.Scale));
                        var bytes = new byte[16];
                        mag.TryWriteBytes(bytes, out _, isUnsigned: true);
                        B(17); B(d < 0 ? 0 : 1); ms.Write(bytes);
                        break;
                    case Kind.DateTime:
                        if (v == null) { B(0); break; }
                        var dt = (DateTime)v;
                        B(8); I32((dt.Date - new DateTime(1900, 1, 1)).Days); I32((int)Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3));
                        break;
                    case Kind.Guid: if (v == null) B(0); else { B(16); ms.Write(((Guid)v).ToByteArray()); } break;
                    case Kind.Text:
                    case Kind.Binary:
                        byte[] data = v == null ? null : c.Kind == Kind.Text ? Encoding.Unicode.GetBytes(((string)v).PadRight(c.Pad)) : (byte[])v;
                        if (!c.Max) { if (data == null) U16(0xFFFF); else { U16(data.Length); ms.Write(data); } break; }
                        if (data == null) { I64(-1); break; }
                        I64(data.Length);
                        if (data.Length > 0) { I32(data.Length); ms.Write(data); }
                        I32(0);
                        break;
                }
            }
        }
    }
}
