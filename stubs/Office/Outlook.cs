// Stand-in: Microsoft.Office.Interop.Outlook, Outlook automation (a host program that can't be
// had here). Only the members the code calls. Send hands the mail to an SMTP server: the
// appSettings keys OutlookSmtpHost / OutlookSmtpPort / OutlookFrom of the program's config,
// else this machine's SMTP stand-in (127.0.0.1:2525). Display shows nothing.
using System;
using System.Configuration;
using System.Net.Mail;
using System.Runtime.InteropServices;

namespace Microsoft.Office.Interop.Outlook
{
    public enum OlItemType { olMailItem = 0 }

    [ProgId("Outlook.Application")]
    public class Application
    {
        public object CreateItem(OlItemType ItemType) => new MailItem();
        public void Quit() { }
    }

    public class ApplicationClass : Application { }

    public class MailItem
    {
        public string To { get; set; } = "";
        public string CC { get; set; } = "";
        public string BCC { get; set; } = "";
        public string Subject { get; set; } = "";
        public string Body { get; set; } = "";
        public bool AlternateRecipientAllowed { get; set; }
        public bool OriginatorDeliveryReportRequested { get; set; }

        public void Display(object Modal = null) { }

        public void Send()
        {
            var settings = ConfigurationManager.AppSettings;
            var from = settings["OutlookFrom"] ?? Environment.UserName + "@localhost";
            using (var message = new MailMessage { From = new MailAddress(from), Subject = Subject, Body = Body })
            using (var smtp = new SmtpClient(settings["OutlookSmtpHost"] ?? "127.0.0.1", int.Parse(settings["OutlookSmtpPort"] ?? "2525")))
            {
                foreach (var a in To.Split(new[] { ';', ',' }, StringSplitOptions.RemoveEmptyEntries)) message.To.Add(a.Trim());
                foreach (var a in CC.Split(new[] { ';', ',' }, StringSplitOptions.RemoveEmptyEntries)) message.CC.Add(a.Trim());
                foreach (var a in BCC.Split(new[] { ';', ',' }, StringSplitOptions.RemoveEmptyEntries)) message.Bcc.Add(a.Trim());
                smtp.Send(message);
            }
        }
    }
}
