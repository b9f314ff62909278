// Stand-in for the outside HTTP servers the parts call, on one HttpListener (127.0.0.1:8081):
//  - SMS gateways: any path ending in web2sms.php or desktopsms.asp records the message (number,
//    text) in <data>/sms.log and takes one credit; credits.php and chk_credit.asp tell the balance
//    in the line form the callers read.
//  - The SOAP upload service of 002 (POST with a SOAPAction header): UploadService.cs.
//  - Any other GET serves the file at that path under <data>/files (downloads).
// Usage: mono Gateways.exe <data folder> [prefix, default http://127.0.0.1:8081/]
using System;
using System.IO;
using System.Net;
using System.Text;
using System.Threading;

namespace Gateways
{
    public static class Program
    {
        static string data;
        static readonly object smsLock = new object();
        const int StartCredits = 1000;

        public static void Main(string[] args)
        {
            data = Path.GetFullPath(args.Length > 0 ? args[0] : ".");
            string prefix = args.Length > 1 ? args[1] : "http://127.0.0.1:8081/";
            Directory.CreateDirectory(Path.Combine(data, "files"));
            var upload = new UploadService(Path.Combine(data, "uploads"));
            var listener = new HttpListener();
            listener.Prefixes.Add(prefix);
            listener.Start();
            Console.WriteLine("gateways listening on " + prefix + ", data in " + data);
            while (true)
            {
                HttpListenerContext ctx = listener.GetContext();
                ThreadPool.QueueUserWorkItem(_ => Handle(ctx, upload));
            }
        }

        static void Handle(HttpListenerContext ctx, UploadService upload)
        {
            var req = ctx.Request;
            string path = req.Url.AbsolutePath;
            string name = path.Substring(path.LastIndexOf('/') + 1).ToLowerInvariant();
            try
            {
                if (req.HttpMethod == "POST" && req.Headers["SOAPAction"] != null)
                {
                    string body = new StreamReader(req.InputStream, Encoding.UTF8).ReadToEnd();
                    Reply(ctx, 200, "text/xml; charset=utf-8", upload.Handle(body));
                }
                else if (name == "web2sms.php" || name == "desktopsms.asp")
                {
                    var q = req.QueryString;
                    string number = q["to"] ?? q["mobile"], text = q["message"] ?? q["msg"];
                    int id = RecordSms(path, number, text);
                    Reply(ctx, 200, "text/plain", name == "web2sms.php" ? "100 Message submitted, id " + id : "Message sent, id " + id);
                }
                else if (name == "credits.php")
                    Reply(ctx, 200, "text/plain", "Your available credits is " + Credits());
                else if (name == "chk_credit.asp")
                    Reply(ctx, 200, "text/plain", "credit=" + Credits());
                else
                {
                    string file = Path.Combine(data, "files", Uri.UnescapeDataString(path.TrimStart('/')));
                    if (req.HttpMethod == "GET" && !path.Contains("..") && File.Exists(file))
                    {
                        ctx.Response.ContentType = "application/octet-stream";
                        byte[] bytes = File.ReadAllBytes(file);
                        ctx.Response.ContentLength64 = bytes.Length;
                        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
                        ctx.Response.Close();
                    }
                    else
                        Reply(ctx, 404, "text/plain", "not found");
                }
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine(ex);
                try { Reply(ctx, 500, "text/plain", ex.Message); } catch { }
            }
        }

        // One line per message: time, gateway path, number, text (tabs and line breaks in the
        // text become spaces). The line count is the number of credits used.
        static int RecordSms(string gateway, string number, string text)
        {
            lock (smsLock)
            {
                string log = Path.Combine(data, "sms.log");
                string clean = (text ?? "").Replace('\t', ' ').Replace('\r', ' ').Replace('\n', ' ');
                File.AppendAllText(log, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "\t" + gateway + "\t" + number + "\t" + clean + "\n");
                return File.ReadAllLines(log).Length;
            }
        }

        static int Credits()
        {
            lock (smsLock)
            {
                string log = Path.Combine(data, "sms.log");
                return StartCredits - (File.Exists(log) ? File.ReadAllLines(log).Length : 0);
            }
        }

        static void Reply(HttpListenerContext ctx, int status, string type, string text)
        {
            byte[] bytes = Encoding.UTF8.GetBytes(text);
            ctx.Response.StatusCode = status;
            ctx.Response.ContentType = type;
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }
    }
}
