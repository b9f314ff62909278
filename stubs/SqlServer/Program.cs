// Stand-in for SQL Server: a TDS listener on 127.0.0.1 that Mono's SqlClient connects to, handing each
// statement, translated from T-SQL, on to MariaDB; and a SQL Browser answer (UDP 1434) for named instances.
// Settings (SqlServer.exe.config appSettings): Port, BrowserPort, MariaDb; Ftp, FtpUser, FtpPassword (XpCmdShell).
using System;
using System.Configuration;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace SqlServerStandIn
{
    static class Program
    {
        public static string MariaDb;

        static void Main(string[] args)
        {
            var port = int.Parse(Setting("Port", "1433"));
            var browserPort = int.Parse(Setting("BrowserPort", "1434"));
            MariaDb = Setting("MariaDb", "Server=127.0.0.1;Port=3307;User ID=sa;Password=sa");
            // 127.0.0.1, and this machine's own addresses, which a name such as <machine>\SQLEXPRESS resolves to.
            var addresses = new[] { IPAddress.Loopback }.Concat(Dns.GetHostAddresses(Dns.GetHostName())
                .Where(a => a.AddressFamily == AddressFamily.InterNetwork && !IPAddress.IsLoopback(a))).ToArray();
            var listeners = addresses.Select(a => new TcpListener(a, port)).ToList();
            listeners[0].Start();
            foreach (var l in listeners.Skip(1).ToList())
                try { l.Start(); } catch (SocketException e) { Console.WriteLine(l.LocalEndpoint + ": " + e.Message); listeners.Remove(l); }
            new Thread(() => Browser(browserPort, port)) { IsBackground = true }.Start();
            Console.WriteLine("SqlServer stand-in on 127.0.0.1:" + port + " -> MariaDB");
            foreach (var l in listeners.Skip(1)) new Thread(() => Accept(l)) { IsBackground = true }.Start();
            Accept(listeners[0]);
        }

        static void Accept(TcpListener listener)
        {
            while (true)
            {
                var client = listener.AcceptTcpClient();
                new Thread(() => new Session(client).Run()) { IsBackground = true }.Start();
            }
        }

        static string Setting(string name, string fallback) =>
            ConfigurationManager.AppSettings[name] ?? fallback;

        // SQL Browser: answers an instance request (0x03/0x04 + name) with the port of this listener.
        static void Browser(int browserPort, int port)
        {
            UdpClient udp;
            try { udp = new UdpClient(new IPEndPoint(IPAddress.Any, browserPort)); }
            catch (Exception e) { Console.WriteLine("browser: " + e.Message); return; }
            while (true)
            {
                var from = new IPEndPoint(IPAddress.Any, 0);
                var req = udp.Receive(ref from);
                if (req.Length == 0 || req[0] < 2 || req[0] > 4) continue;
                var instance = req[0] == 4 ? Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd('\0') : "MSSQLSERVER";
                var text = "ServerName;" + Dns.GetHostName() + ";InstanceName;" + instance +
                           ";IsClustered;No;Version;15.0.2000.5;tcp;" + port + ";;";
                var body = Encoding.ASCII.GetBytes(text);
                var resp = new byte[3 + body.Length];
                resp[0] = 5; resp[1] = (byte)body.Length; resp[2] = (byte)(body.Length >> 8);
                Buffer.BlockCopy(body, 0, resp, 3, body.Length);
                udp.Send(resp, resp.Length, from);
            }
        }
    }
}
