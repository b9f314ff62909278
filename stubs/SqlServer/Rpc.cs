// Part of the SQL Server stand-in: RPC requests (stored procedures, sp_executesql, sp_prepexec,
// sp_execute) and the typed parameter values they carry.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Numerics;
using System.Text;

namespace SqlServerStandIn
{
    /// <summary>
    /// Decodes TDS RPC requests and passes each one on to MariaDB. MessageReader walks the request
    /// bytes little-endian, and ReadParam turns each typed parameter into a Param. Rpc maps
    /// sp_executesql, sp_prepare, sp_prepexec, sp_execute and sp_unprepare onto RunBatch and the
    /// prepared-statement table, and sends any other name to Call as a MariaDB CALL. It then writes
    /// the return status, the output values and a done token, and Literal renders values as MariaDB
    /// SQL text.
    /// </summary>
    class MessageReader
    {
        readonly byte[] b; public int P;
        public MessageReader(byte[] bytes, int at) { b = bytes; P = at; }
        public bool More => P < b.Length;
        public byte U8() => b[P++];
        public ushort U16() { var v = BitConverter.ToUInt16(b, P); P += 2; return v; }
        public int I32() { var v = BitConverter.ToInt32(b, P); P += 4; return v; }
        public long I64() { var v = BitConverter.ToInt64(b, P); P += 8; return v; }
        public byte[] Bytes(int n) { var a = new byte[n]; Buffer.BlockCopy(b, P, a, 0, n); P += n; return a; }
        public string Str(int chars) => Encoding.Unicode.GetString(Bytes(chars * 2));
        public byte[] Plp()
        {
            if ((ulong)I64() == ulong.MaxValue) return null;
            var ms = new System.IO.MemoryStream();
            for (int n = I32(); n > 0; n = I32()) ms.Write(Bytes(n), 0, n);
            return ms.ToArray();
        }
    }

    partial class Session
    {
        static readonly DateTime Base1900 = new DateTime(1900, 1, 1);

        static Param ReadParam(MessageReader r)
        {
            var p = new Param { Name = r.Str(r.U8()) };
            p.Output = (r.U8() & 1) != 0;
            var c = new Column();
            p.Type = c;
            int t = r.U8();
            object v = null;
            switch (t)
            {
                case 0x30: v = r.U8(); c.Size = 1; break;
                case 0x32: v = r.U8() != 0; c.Kind = ColKind.Bit; break;
                case 0x34: v = (short)r.U16(); c.Size = 2; break;
                case 0x38: v = r.I32(); break;
                case 0x7F: v = r.I64(); c.Size = 8; break;
                case 0x3B: v = BitConverter.ToSingle(r.Bytes(4), 0); c.Kind = ColKind.Float; break;
                case 0x3E: v = BitConverter.ToDouble(r.Bytes(8), 0); c.Kind = ColKind.Float; break;
                case 0x3D: v = DateTime8(r); c.Kind = ColKind.DateTime; break;
                case 0x26:
                    { r.U8(); int n = r.U8(); c.Size = Math.Max(n, 4);
                      v = n == 0 ? null : n == 1 ? r.U8() : n == 2 ? (short)r.U16() : n == 4 ? r.I32() : (object)r.I64(); break; }
                case 0x68: { r.U8(); int n = r.U8(); c.Kind = ColKind.Bit; v = n == 0 ? null : (object)(r.U8() != 0); break; }
                case 0x6D:
                    { r.U8(); int n = r.U8(); c.Kind = ColKind.Float;
                      v = n == 0 ? null : n == 4 ? BitConverter.ToSingle(r.Bytes(4), 0) : (object)BitConverter.ToDouble(r.Bytes(8), 0); break; }
                case 0x6E:
                    { r.U8(); int n = r.U8(); c.Kind = ColKind.Decimal; c.Scale = 4;
                      if (n == 4) v = r.I32() / 10000m;
                      else if (n == 8) { long hi = r.I32(); long lo = (uint)r.I32(); v = ((hi << 32) | lo) / 10000m; }
                      break; }
                case 0x6F:
                    { r.U8(); int n = r.U8(); c.Kind = ColKind.DateTime;
                      if (n == 4) { int days = r.U16(), mins = r.U16(); v = Base1900.AddDays(days).AddMinutes(mins); }
                      else if (n == 8) v = DateTime8(r);
                      break; }
                case 0x6A: case 0x6C:
                    { r.U8(); c.Precision = r.U8(); int scale = r.U8(); int n = r.U8(); c.Kind = ColKind.Decimal; c.Scale = (byte)scale;
                      if (n > 0)
                      {
                          bool pos = r.U8() == 1;
                          var mag = new BigInteger(r.Bytes(n - 1).Concat(new byte[] { 0 }).ToArray());
                          var d = (decimal)mag / (decimal)BigInteger.Pow(10, scale);
                          v = pos ? d : -d;
                      }
                      break; }
                case 0x24: { r.U8(); int n = r.U8(); c.Kind = ColKind.Guid; v = n == 0 ? null : (object)new Guid(r.Bytes(16)); break; }
                case 0x28: { int n = r.U8(); c.Kind = ColKind.DateTime; v = n == 0 ? null : (object)Date3(r); break; }
                case 0x29: { int scale = r.U8(); int n = r.U8(); c.Kind = ColKind.Time; v = n == 0 ? null : (object)Time(r, n, scale); break; }
                case 0x2A: case 0x2B:
                    { int scale = r.U8(); int n = r.U8(); c.Kind = ColKind.DateTime;
                      if (n > 0)
                      {
                          var tm = Time(r, n - (t == 0x2A ? 3 : 5), scale);
                          var dt = Date3(r) + tm;
                          if (t == 0x2B) dt = dt.AddMinutes((short)r.U16());
                          v = dt;
                      }
                      break; }
                case 0xA7: case 0xAF: case 0xE7: case 0xEF:
                    {
                        int max = r.U16(); r.Bytes(5);
                        bool uni = t == 0xE7 || t == 0xEF;
                        byte[] data = max == 0xFFFF ? r.Plp() : Len16(r);
                        c.Kind = ColKind.NVarCharMax;
                        v = data == null ? null : (uni ? Encoding.Unicode : Encoding.GetEncoding(1252)).GetString(data);
                        break;
                    }
                case 0xA5: case 0xAD:
                    { int max = r.U16(); v = max == 0xFFFF ? r.Plp() : Len16(r); c.Kind = ColKind.VarBinaryMax; break; }
                case 0x23: case 0x63: case 0x22:
                    {
                        r.I32(); if (t != 0x22) r.Bytes(5);
                        int n = r.I32();
                        var data = n < 0 ? null : r.Bytes(n);
                        c.Kind = t == 0x22 ? ColKind.VarBinaryMax : ColKind.NVarCharMax;
                        v = data == null || t == 0x22 ? (object)data : (t == 0x63 ? Encoding.Unicode : Encoding.GetEncoding(1252)).GetString(data);
                        break;
                    }
                case 0xF1: { r.U8(); var data = r.Plp(); c.Kind = ColKind.NVarCharMax; v = data == null ? null : Encoding.Unicode.GetString(data); break; }
                // Types not listed here, table-valued parameters among them, raise error 8016,
                // where SQL Server accepts them.
                default: throw new SqlError(8016, "Parameter type 0x" + t.ToString("X2") + " is not supported.");
            }
            p.Value = v;
            return p;
        }

        static byte[] Len16(MessageReader r) { int n = r.U16(); return n == 0xFFFF ? null : r.Bytes(n); }
        static DateTime DateTime8(MessageReader r) { int days = r.I32(); uint ticks = (uint)r.I32(); return Base1900.AddDays(days).AddMilliseconds(Math.Round(ticks * 10 / 3.0)); }
        static DateTime Date3(MessageReader r) { var b = r.Bytes(3); return new DateTime(1, 1, 1).AddDays(b[0] | (b[1] << 8) | (b[2] << 16)); }
        static TimeSpan Time(MessageReader r, int n, int scale)
        {
            var b = r.Bytes(n); long v = 0;
            for (int i = n - 1; i >= 0; i--) v = (v << 8) | b[i];
            for (int i = scale; i < 7; i++) v *= 10;
            return new TimeSpan(v);
        }

        void Rpc(byte[] b)
        {
            var r = new MessageReader(b, SkipHeaders(b));
            int nameLen = r.U16();
            string name = nameLen == 0xFFFF ? null : r.Str(nameLen);
            int procId = nameLen == 0xFFFF ? r.U16() : 0;
            r.U16();
            doneToken = 0xFF;
            int status = 0;
            var ps = new List<Param>();
            var outs = new List<(int, Param)>();
            try
            {
                while (r.More && r.P < b.Length && b[r.P] != 0x80 && b[r.P] != 0xFF) ps.Add(ReadParam(r));
                var sys = (name ?? "").ToLowerInvariant().Replace("[", "").Replace("]", "");
                if (sys.EndsWith("sp_executesql")) procId = 10;
                if (sys.EndsWith("sp_prepexec")) procId = 13;
                if (sys.EndsWith("sp_execute")) procId = 12;
                if (sys.EndsWith("sp_unprepare")) procId = 15;
                if (sys.EndsWith("sp_prepare")) procId = 11;
                if (procId == 10) RunBatch((string)ps[0].Value, ps.Skip(2).ToList(), true);
                else if (procId == 13 || procId == 11)
                {
                    // Handles count up from 1 and are never removed, since sp_unprepare below does
                    // nothing; SQL Server discards the prepared statement on sp_unprepare.
                    int h = prepared.Count + 1;
                    prepared[h] = (string)ps[2].Value;
                    ps[0].Value = h; ps[0].Type = new Column();
                    outs.Add((0, ps[0]));
                    if (procId == 13) RunBatch(prepared[h], ps.Skip(3).ToList(), true);
                }
                else if (procId == 12) RunBatch(prepared[Convert.ToInt32(ps[0].Value)], ps.Skip(1).ToList(), true);
                else if (procId == 15) { }
                else if (procId != 0) throw new SqlError(2812, "System procedure " + procId + " is not supported.");
                else status = Call(name, ps.Select(p => (p.Name, p.Output ? p.Name : null, Literal(p.Value))).ToList());
                int first = procId == 10 ? 2 : procId == 13 ? 3 : procId == 12 ? 1 : 0;
                if (procId != 11)
                    for (int i = first; i < ps.Count; i++)
                        if (ps[i].Output) { ps[i].Value = Scalar("SELECT " + OutVar(ps[i].Name)); outs.Add((i, ps[i])); }
                tw.ReturnStatus(status);
                foreach (var (i, p) in outs) tw.ReturnValue(i, p.Name, p.Type, p.Value);
                tw.Done(0xFE, 0, 0, 0);
            }
            catch (Exception e) { Error(e); tw.Done(0xFE, 2, 0, 0); }
            Send();
        }

        // The user variable that carries a procedure's output parameter.
        public static string OutVar(string name) => "@" + name.TrimStart('@');

        // CALL of a MariaDB procedure of the same name: arguments by name -> position, from
        // information_schema.parameters. args: (name or null, output variable or null, value SQL).
        public int Call(string name, List<(string name, string outVar, string value)> args)
        {
            var parts = name.Split('.').Select(x => x.Trim().Trim('[', ']', '"')).ToArray();
            string proc = parts[parts.Length - 1], db = parts.Length >= 3 && parts[parts.Length - 3] != "" ? parts[parts.Length - 3] : Db;
            var cmd = Command("SELECT parameter_name, parameter_mode FROM information_schema.parameters WHERE specific_schema=@d " +
                              "AND specific_name=@p AND routine_type='PROCEDURE' AND ordinal_position>0 ORDER BY ordinal_position");
            cmd.Parameters.AddWithValue("@d", db);
            cmd.Parameters.AddWithValue("@p", proc);
            var formal = new List<(string name, string mode)>();
            using (var rd = cmd.ExecuteReader()) while (rd.Read()) formal.Add((rd.GetString(0), rd.GetString(1)));
            if (formal.Count == 0)
            {
                var exists = Command("SELECT COUNT(*) FROM information_schema.routines WHERE routine_schema=@d AND routine_name=@p AND routine_type='PROCEDURE'");
                exists.Parameters.AddWithValue("@d", db);
                exists.Parameters.AddWithValue("@p", proc);
                if (Convert.ToInt32(exists.ExecuteScalar()) == 0) throw new SqlError(2812, "Could not find stored procedure '" + proc + "'.");
            }
            // An argument that is not passed goes to MariaDB as NULL; SQL Server uses the
            // parameter's declared default, and raises error 201 when it has none.
            var slots = formal.Select(f => "NULL").ToArray();
            var pre = new List<string>();
            var post = new List<string>();
            // The return status is 0 unless the MariaDB procedure has a parameter named
            // RETURN_VALUE; SQL Server returns the value given by the procedure's RETURN
            // statement.
            int pos = 0, retSlot = formal.FindIndex(f => f.name.Equals("RETURN_VALUE", StringComparison.OrdinalIgnoreCase));
            foreach (var a in args)
            {
                int i = a.name == null ? pos++ : formal.FindIndex(f => f.name.Equals(a.name.TrimStart('@').TrimEnd(), StringComparison.OrdinalIgnoreCase));
                if (i < 0 || i >= formal.Count)
                {
                    if (a.name == null) throw new SqlError(8144, "Procedure or function " + proc + " has too many arguments specified.");
                    throw new SqlError(8145, a.name + " is not a parameter for procedure " + proc + ".");
                }
                if (formal[i].mode == "IN") { slots[i] = a.value; continue; }
                var v = "@_out" + i;
                pre.Add(v + " = " + a.value);
                slots[i] = v;
                if (a.outVar != null) post.Add(OutVar(a.outVar) + " = " + v);
            }
            for (int i = 0; i < formal.Count; i++)
                if (formal[i].mode != "IN" && slots[i] == "NULL") { slots[i] = "@_out" + i; pre.Add(slots[i] + " = NULL"); }
            if (pre.Count > 0) Command("SET " + string.Join(", ", pre)).ExecuteNonQuery();
            Exec("CALL `" + db + "`.`" + proc + "`(" + string.Join(", ", slots) + ")");
            if (post.Count > 0) Command("SET " + string.Join(", ", post)).ExecuteNonQuery();
            return retSlot >= 0 ? Convert.ToInt32(Scalar("SELECT IFNULL(@_out" + retSlot + ", 0)")) : 0;
        }

        // A value as a MariaDB literal.
        public static string Literal(object v)
        {
            switch (v)
            {
                case null: return "NULL";
                case DBNull _: return "NULL";
                case string s: return "'" + s.Replace("'", "''") + "'";
                case bool b: return b ? "1" : "0";
                case DateTime d: return "'" + d.ToString("yyyy-MM-dd HH:mm:ss.ffffff", CultureInfo.InvariantCulture) + "'";
                case TimeSpan t: return "'" + t.ToString("c", CultureInfo.InvariantCulture) + "'";
                case byte[] a: return a.Length == 0 ? "''" : "X'" + BitConverter.ToString(a).Replace("-", "") + "'";
                case Guid g: return "'" + g + "'";
                case double f: return f.ToString("R", CultureInfo.InvariantCulture);
                case float f: return f.ToString("R", CultureInfo.InvariantCulture);
                case IFormattable n: return n.ToString(null, CultureInfo.InvariantCulture);
                default: return "'" + v.ToString().Replace("'", "''") + "'";
            }
        }
    }
}
