// Part of the SQL Server stand-in: TDS 7.4 packets and the tokens the server sends.
using System;
using System.Collections.Generic;
using System.IO;
using System.Numerics;
using System.Text;

namespace SqlServerStandIn
{
    enum ColKind { Int, Bit, Float, Decimal, DateTime, Time, NVarChar, NVarCharMax, VarBinaryMax, Guid }

    class Column
    {
        public string Name;
        public ColKind Kind;
        public int Size = 4;         // Int: 1/2/4/8; NVarChar: characters
        public byte Scale, Precision = 38;
        public bool Identity;
        public int Table;            // 1-based index in the TABNAME list, 0 when an expression
        public string BaseColumn;
        public bool Key;
        public bool Nullable = true;
    }

    class TdsStream
    {
        readonly Stream net;
        public int PacketSize = 4096;
        public bool Reset;
        public TdsStream(Stream s) { net = s; }

        // Reads one message; returns its type, or -1 when the peer closed.
        public int Read(out byte[] data)
        {
            var ms = new MemoryStream();
            int type = -1;
            Reset = false;
            var head = new byte[8];
            while (true)
            {
                if (!Fill(head, 8)) { data = null; return -1; }
                type = head[0];
                if ((head[1] & 0x08) != 0) Reset = true;
                int len = (head[2] << 8) | head[3];
                var body = new byte[len - 8];
                if (!Fill(body, body.Length)) { data = null; return -1; }
                ms.Write(body, 0, body.Length);
                if ((head[1] & 1) != 0) break;
            }
            data = ms.ToArray();
            return type;
        }

        bool Fill(byte[] b, int n)
        {
            int got = 0;
            while (got < n)
            {
                int r = net.Read(b, got, n - got);
                if (r <= 0) return false;
                got += r;
            }
            return true;
        }

        /// <summary>
        /// The session id in bytes 4 and 5 of each packet header stays zero here, whereas SQL
        /// Server puts the connection's id in every packet it sends.
        /// </summary>
        public void Send(byte type, byte[] data)
        {
            int max = PacketSize - 8, off = 0;
            byte id = 1;
            do
            {
                int n = Math.Min(max, data.Length - off);
                bool last = off + n >= data.Length;
                var p = new byte[n + 8];
                p[0] = type; p[1] = (byte)(last ? 1 : 0);
                p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8);
                p[6] = id++;
                Buffer.BlockCopy(data, off, p, 8, n);
                net.Write(p, 0, p.Length);
                off += n;
            } while (off < data.Length);
            net.Flush();
        }
    }

    // Builds a tabular result (message type 0x04).
    class TokenWriter
    {
        public readonly MemoryStream Buf = new MemoryStream();
        readonly BinaryWriter w;
        /// <summary>
        /// One fixed collation goes with every string column and with the collation environment
        /// change, whereas SQL Server sends each column's own collation and the database's
        /// collation in that change.
        /// </summary>
        static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
        public TokenWriter() { w = new BinaryWriter(Buf, Encoding.Unicode); }

        public void Byte(int b) => w.Write((byte)b);
        public void UShort(int v) => w.Write((ushort)v);
        public void BVarChar(string s) { s = s ?? ""; w.Write((byte)s.Length); w.Write(Encoding.Unicode.GetBytes(s)); }
        public void USVarChar(string s) { s = s ?? ""; w.Write((ushort)s.Length); w.Write(Encoding.Unicode.GetBytes(s)); }

        void Token(byte t, Action<BinaryWriter> body)
        {
            var ms = new MemoryStream();
            body(new BinaryWriter(ms, Encoding.Unicode));
            w.Write(t); w.Write((ushort)ms.Length); w.Write(ms.ToArray());
        }

        static void B(BinaryWriter b, string s) { s = s ?? ""; b.Write((byte)s.Length); b.Write(Encoding.Unicode.GetBytes(s)); }
        static void US(BinaryWriter b, string s) { s = s ?? ""; b.Write((ushort)s.Length); b.Write(Encoding.Unicode.GetBytes(s)); }

        public void EnvString(int type, string now, string old) => Token(0xE3, b => { b.Write((byte)type); B(b, now); B(b, old); });
        public void EnvBytes(int type, byte[] now, byte[] old) => Token(0xE3, b =>
        {
            b.Write((byte)type); b.Write((byte)now.Length); b.Write(now); b.Write((byte)old.Length); b.Write(old);
        });
        public void EnvCollation() => EnvBytes(7, Collation, new byte[0]);

        /// <summary>
        /// The acknowledgement always carries the same TDS and server version bytes, whereas SQL
        /// Server answers with the TDS version agreed for the client and the version of its own
        /// build.
        /// </summary>
        public void LoginAck() => Token(0xAD, b =>
        {
            b.Write((byte)1); b.Write(new byte[] { 0x74, 0, 0, 4 }); B(b, "Microsoft SQL Server");
            b.Write(new byte[] { 15, 0, 0x07, 0xD0 });
        });

        public void Info(int number, string msg, byte cls) => Token(cls > 10 ? (byte)0xAA : (byte)0xAB, b =>
        {
            b.Write(number); b.Write((byte)1); b.Write(cls); US(b, msg); B(b, "127.0.0.1"); B(b, ""); b.Write(1);
        });

        public void Done(int token, int status, int cmd, long count)
        {
            w.Write((byte)token); w.Write((ushort)status); w.Write((ushort)cmd); w.Write(count);
        }

        public void ReturnStatus(int v) { w.Write((byte)0x79); w.Write(v); }

        public void ColMetadata(IList<Column> cols)
        {
            w.Write((byte)0x81); w.Write((ushort)cols.Count);
            foreach (var c in cols)
            {
                w.Write(0);
                int flags = (c.Nullable ? 0x01 : 0) | (c.Table > 0 ? 0x08 : 0) | (c.Identity ? 0x10 : 0);
                w.Write((ushort)flags);
                TypeInfo(c);
                BVarChar(c.Name);
            }
        }

        // A column without NULLs of a fixed-length type goes as that type (INT4, BIT, FLT8, DATETIME), as SQL Server sends it.
        static bool Fixed(Column c) => !c.Nullable && (c.Kind == ColKind.Int || c.Kind == ColKind.Bit || c.Kind == ColKind.Float || c.Kind == ColKind.DateTime);

        void TypeInfo(Column c)
        {
            if (Fixed(c))
            {
                w.Write((byte)(c.Kind == ColKind.Bit ? 0x32 : c.Kind == ColKind.Float ? 0x3E : c.Kind == ColKind.DateTime ? 0x3D
                    : c.Size == 1 ? 0x30 : c.Size == 2 ? 0x34 : c.Size == 4 ? 0x38 : 0x7F));
                return;
            }
            switch (c.Kind)
            {
                case ColKind.Int: w.Write((byte)0x26); w.Write((byte)c.Size); break;
                case ColKind.Bit: w.Write((byte)0x68); w.Write((byte)1); break;
                case ColKind.Float: w.Write((byte)0x6D); w.Write((byte)8); break;
                // Decimal columns always declare and send 17 bytes, whereas SQL Server sizes them
                // by precision as 5, 9, 13 or 17 bytes, so DECIMAL(18,2) takes 9 bytes there.
                case ColKind.Decimal: w.Write((byte)0x6A); w.Write((byte)17); w.Write(c.Precision); w.Write(c.Scale); break;
                case ColKind.DateTime: w.Write((byte)0x6F); w.Write((byte)8); break;
                case ColKind.Time: w.Write((byte)0x29); w.Write((byte)7); break;
                case ColKind.Guid: w.Write((byte)0x24); w.Write((byte)16); break;
                case ColKind.NVarChar: w.Write((byte)0xE7); w.Write((ushort)(c.Size * 2)); w.Write(Collation); break;
                case ColKind.NVarCharMax: w.Write((byte)0xE7); w.Write((ushort)0xFFFF); w.Write(Collation); break;
                case ColKind.VarBinaryMax: w.Write((byte)0xA5); w.Write((ushort)0xFFFF); break;
            }
        }

        // Browse-mode key information (SET NO_BROWSETABLE ON): TABNAME and COLINFO.
        public void KeyInfo(IList<string[]> tables, IList<Column> cols)
        {
            Token(0xA4, b =>
            {
                foreach (var t in tables) { b.Write((byte)t.Length); foreach (var part in t) US(b, part); }
            });
            Token(0xA5, b =>
            {
                int i = 1;
                foreach (var c in cols)
                {
                    b.Write((byte)i++); b.Write((byte)c.Table);
                    bool diff = c.Table > 0 && c.BaseColumn != null && c.BaseColumn != c.Name;
                    b.Write((byte)((c.Table == 0 ? 0x04 : 0) | (c.Key ? 0x08 : 0) | (diff ? 0x20 : 0)));
                    if (diff) B(b, c.BaseColumn);
                }
            });
        }

        public void Row(IList<Column> cols, object[] values)
        {
            w.Write((byte)0xD1);
            for (int i = 0; i < cols.Count; i++) Value(cols[i], values[i]);
        }

        public void ReturnValue(int ordinal, string name, Column c, object value)
        {
            w.Write((byte)0xAC); w.Write((ushort)ordinal); BVarChar(name); w.Write((byte)1);
            w.Write(0); w.Write((ushort)1); TypeInfo(c); Value(c, value);
        }

        void Value(Column c, object v)
        {
            bool nul = v == null || v is DBNull;
            if (Fixed(c) && !nul)
            {
                var before = Buf.Length;
                Value(new Column { Kind = c.Kind, Size = c.Size }, v);
                w.Flush();
                var all = Buf.GetBuffer();
                // drop the length byte that the nullable form writes
                Buffer.BlockCopy(all, (int)before + 1, all, (int)before, (int)(Buf.Length - before - 1));
                Buf.SetLength(Buf.Length - 1);
                Buf.Position = Buf.Length;
                return;
            }
            switch (c.Kind)
            {
                case ColKind.Int:
                    if (nul) { w.Write((byte)0); break; }
                    w.Write((byte)c.Size);
                    var l = Convert.ToInt64(v);
                    if (c.Size == 1) w.Write((byte)l); else if (c.Size == 2) w.Write((short)l);
                    else if (c.Size == 4) w.Write((int)l); else w.Write(l);
                    break;
                case ColKind.Bit:
                    if (nul) { w.Write((byte)0); break; }
                    w.Write((byte)1); w.Write((byte)(Convert.ToBoolean(v) ? 1 : 0)); break;
                case ColKind.Float:
                    if (nul) { w.Write((byte)0); break; }
                    w.Write((byte)8); w.Write(Convert.ToDouble(v)); break;
                case ColKind.Decimal:
                    if (nul) { w.Write((byte)0); break; }
                    var d = Math.Round(Convert.ToDecimal(v), c.Scale);
                    var mag = BigInteger.Abs(ScaledInt(d, c.Scale));
                    w.Write((byte)17); w.Write((byte)(d < 0 ? 0 : 1));
                    var bytes = mag.ToByteArray();
                    var m = new byte[16];
                    Buffer.BlockCopy(bytes, 0, m, 0, Math.Min(16, bytes.Length));
                    w.Write(m);
                    break;
                case ColKind.DateTime:
                    if (nul) { w.Write((byte)0); break; }
                    var t = Convert.ToDateTime(v);
                    var days = (t.Date - new DateTime(1900, 1, 1)).Days;
                    w.Write((byte)8); w.Write(days); w.Write((uint)Math.Round(t.TimeOfDay.Ticks / 10000m * 0.3m));
                    break;
                case ColKind.Time:
                    if (nul) { w.Write((byte)0); break; }
                    var ts = v is TimeSpan span ? span : Convert.ToDateTime(v).TimeOfDay;
                    var tb = BitConverter.GetBytes(ts.Ticks);
                    w.Write((byte)5); w.Write(tb, 0, 5); break;
                case ColKind.Guid:
                    if (nul) { w.Write((byte)0); break; }
                    w.Write((byte)16); w.Write(((Guid)v).ToByteArray()); break;
                case ColKind.NVarChar:
                    if (nul) { w.Write((ushort)0xFFFF); break; }
                    var s = Encoding.Unicode.GetBytes(Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture));
                    w.Write((ushort)s.Length); w.Write(s); break;
                case ColKind.NVarCharMax:
                case ColKind.VarBinaryMax:
                    if (nul) { w.Write(ulong.MaxValue); break; }
                    var data = v as byte[] ?? Encoding.Unicode.GetBytes(Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture));
                    w.Write((ulong)data.Length);
                    if (data.Length > 0) { w.Write(data.Length); w.Write(data); }
                    w.Write(0);
                    break;
            }
        }

        static BigInteger ScaledInt(decimal d, int scale)
        {
            var bits = decimal.GetBits(d);
            var n = new BigInteger((uint)bits[0]) | (new BigInteger((uint)bits[1]) << 32) | (new BigInteger((uint)bits[2]) << 64);
            int e = (bits[3] >> 16) & 0xFF;
            return e <= scale ? n * BigInteger.Pow(10, scale - e) : n / BigInteger.Pow(10, e - scale);
        }

        public byte[] Take() { w.Flush(); var a = Buf.ToArray(); Buf.SetLength(0); return a; }
        public long Length { get { w.Flush(); return Buf.Length; } }
    }
}
