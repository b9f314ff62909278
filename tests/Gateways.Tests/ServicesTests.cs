using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Mail;
using Xunit;

namespace Gateways.Tests
{
    // The mail, FTP and SMS stand-ins of ./services.sh, reached as the parts reach them.
    public class ServicesTests
    {
        static string Data()
        {
            string env = Environment.GetEnvironmentVariable("SERVICES_DATA");
            if (!string.IsNullOrEmpty(env)) return env;
            var dir = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
            while (!File.Exists(Path.Combine(dir.FullName, "services.sh"))) dir = dir.Parent;
            return Path.Combine(dir.FullName, ".services");
        }

        [Fact]
        public void MailSentThroughSmtpClientLandsInTheMaildir()
        {
            string subject = "Online FeedBack - " + Guid.NewGuid();
            var smtp = new SmtpClient("127.0.0.1", 2525) { Credentials = new NetworkCredential("SMTP_USERNAME", "SMTP_PASSWORD") };
            smtp.Send(new MailMessage("donotreply@campus.example", "student@campus.example", subject, "<p>Reply</p>") { IsBodyHtml = true });
            Assert.Contains(Directory.GetFiles(Path.Combine(Data(), "mail", "new")), f => File.ReadAllText(f).Contains(subject));
        }

        [Fact]
        public void FilePutByFtpWebRequestLandsInTheFolder()
        {
            string name = Guid.NewGuid() + ".pdf";
            var request = (FtpWebRequest)WebRequest.Create("ftp://127.0.0.1:2121/" + name);
            request.Credentials = new NetworkCredential("ftp_user", "ftp_password");
            request.Method = WebRequestMethods.Ftp.UploadFile;
            using (Stream s = request.GetRequestStream()) s.Write(new byte[] { 1, 2, 3 }, 0, 3);
            request.GetResponse().Close();
            string landed = Path.Combine(Data(), "ftp", name);
            Assert.Equal(new byte[] { 1, 2, 3 }, File.ReadAllBytes(landed));
            File.Delete(landed);
        }

        [Fact]
        public void SmsRequestIsRecordedAndTakesACredit()
        {
            Func<string, string> get = url =>
            {
                using (var r = new StreamReader(WebRequest.Create(url).GetResponse().GetResponseStream())) return r.ReadLine();
            };
            string credits = get("http://127.0.0.1:8081/smsweb/desktop_sms/chk_credit.asp?uid=u&pwd=p");
            string text = "Seating Plan " + Guid.NewGuid();
            string line = get("http://127.0.0.1:8081/api/web2sms.php?username=u&password=p&to=9000000001&sender=SYNEVAN&message=" + Uri.EscapeDataString(text));
            Assert.StartsWith("100", line);
            Assert.Contains(File.ReadAllLines(Path.Combine(Data(), "gateways", "sms.log")), l => l.EndsWith("\t9000000001\t" + text));
            string after = get("http://127.0.0.1:8081/smsweb/desktop_sms/chk_credit.asp?uid=u&pwd=p");
            Assert.Equal(int.Parse(credits.Substring(7)) - 1, int.Parse(after.Substring(7)));
        }
    }
}
