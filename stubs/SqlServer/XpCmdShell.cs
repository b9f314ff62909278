// Part of the SQL Server stand-in: xp_cmdshell, the server's shell, for the steps that MariaDB cannot
// run. A procedure or batch hands a shell command on as a result with one column named xp_cmdshell
// (008's export procedures, db/sovereign/008.sql); the stand-in carries it out as the server's shell
// would and sends the command's output lines in its place, as xp_cmdshell returns them (one column
// `output`, a NULL row where the command prints nothing). The commands:
//   del <name>  deletes <name> from the FTP area
//   bcp <file>  writes the rows of the result before it as a tab-separated sheet <file> (header first)
//   rar <name>  packs the last sheet as SovereignFTP/<sheet> in the archive <name>: a zip archive,
//               as no RAR writer can be had here
//   ftp <name>  puts the archive <name> on the FTP area
// The files the commands write stay in the session (the server's disk). The FTP area is the
// appSettings Ftp, FtpUser, FtpPassword (ftp://127.0.0.1:2121/).
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Globalization;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Net;
using System.Text;

namespace SqlServerStandIn
{
    class XpCmdShell
    {
        readonly Dictionary<string, byte[]> files = new Dictionary<string, byte[]>(StringComparer.OrdinalIgnoreCase);
        string sheet;
        List<Column> lastCols;
        List<object[]> lastRows;

        // A result on its way to the client: a xp_cmdshell result comes back as its commands' output;
        // any other is kept as the rows a following bcp writes.
        public List<object[]> Result(List<Column> cols, List<object[]> rows)
        {
            if (cols.Count != 1 || !cols[0].Name.Equals("xp_cmdshell", StringComparison.OrdinalIgnoreCase))
            {
                lastCols = cols; lastRows = rows;
                return rows;
            }
            var output = new List<object[]>();
            foreach (var row in rows)
            {
                List<string> lines;
                try { lines = Run(Convert.ToString(row[0]).Trim()); }
                catch (Exception e) { lines = new List<string> { e.Message }; }
                if (lines.Count == 0) lines.Add(null);
                foreach (var l in lines)
                    for (int at = 0; at == 0 || (l != null && at < l.Length); at += 255)
                        output.Add(new object[] { l == null ? null : l.Substring(at, Math.Min(255, l.Length - at)) });
            }
            cols[0] = new Column { Name = "output", Kind = ColKind.NVarChar, Size = 255 };
            return output;
        }

        List<string> Run(string command)
        {
            int sp = command.IndexOf(' ');
            string verb = sp < 0 ? command : command.Substring(0, sp), arg = sp < 0 ? "" : command.Substring(sp + 1).Trim();
            switch (verb.ToLowerInvariant())
            {
                case "del":
                    try { Ftp(arg, WebRequestMethods.Ftp.DeleteFile).GetResponse().Close(); }
                    catch (WebException e) when (e.Response is FtpWebResponse r && r.StatusCode == FtpStatusCode.ActionNotTakenFileUnavailable)
                    { return new List<string> { "Could Not Find " + arg }; }
                    return new List<string>();
                case "bcp":
                    var text = new StringBuilder();
                    if (lastCols != null)
                    {
                        text.Append(string.Join("\t", lastCols.Select(c => c.Name))).Append("\r\n");
                        foreach (var r in lastRows) text.Append(string.Join("\t", r.Select(Cell))).Append("\r\n");
                    }
                    files[arg] = Encoding.UTF8.GetBytes(text.ToString());
                    sheet = arg;
                    return new List<string> { null, "Starting copy...", (lastRows?.Count ?? 0) + " rows copied." };
                case "rar":
                    if (sheet == null) return new List<string> { "No files to add" };
                    var ms = new MemoryStream();
                    var entry = "SovereignFTP/" + Path.GetFileName(sheet.Replace('\\', '/'));
                    using (var z = new ZipArchive(ms, ZipArchiveMode.Create, true))
                    using (var s = z.CreateEntry(entry).Open())
                        s.Write(files[sheet], 0, files[sheet].Length);
                    files[arg] = ms.ToArray();
                    return new List<string> { "Creating archive " + arg, "Adding    " + entry + "    OK", "Done" };
                case "ftp":
                    if (!files.TryGetValue(arg, out var data)) return new List<string> { "File not found " + arg };
                    var up = Ftp(arg, WebRequestMethods.Ftp.UploadFile);
                    using (var s = up.GetRequestStream()) s.Write(data, 0, data.Length);
                    using (var resp = (FtpWebResponse)up.GetResponse()) return new List<string> { resp.StatusDescription.Trim() };
                default:
                    return new List<string> { "'" + verb + "' is not recognized as an internal or external command,", "operable program or batch file." };
            }
        }

        static FtpWebRequest Ftp(string name, string method)
        {
            var req = (FtpWebRequest)WebRequest.Create((ConfigurationManager.AppSettings["Ftp"] ?? "ftp://127.0.0.1:2121/") + name);
            req.Method = method;
            req.Credentials = new NetworkCredential(ConfigurationManager.AppSettings["FtpUser"] ?? "", ConfigurationManager.AppSettings["FtpPassword"] ?? "");
            return req;
        }

        static string Cell(object v) =>
            v == null || v is DBNull ? "" :
            v is DateTime d ? d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture) :
            v is bool b ? (b ? "1" : "0") :
            v is IFormattable f ? f.ToString(null, CultureInfo.InvariantCulture) : v.ToString();
    }
}
