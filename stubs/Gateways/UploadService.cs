// Stand-in for the server side of 002's SOAP upload service (document/literal, namespace
// https://uploadservice.example/): stores each uploaded chunk under <uploads>/chunks/<queue_id>/,
// and ConsolidateFiles joins a queue's chunks in chunkorder into <uploads>/<file_name>.
using System;
using System.IO;
using System.Linq;
using System.Xml;

namespace Gateways
{
    public class UploadService
    {
        const string Ns = "https://uploadservice.example/";
        readonly string root;
        readonly object gate = new object();

        public UploadService(string root)
        {
            this.root = root;
            Directory.CreateDirectory(Path.Combine(root, "chunks"));
        }

        public string Handle(string envelope)
        {
            var doc = new XmlDocument();
            doc.LoadXml(envelope);
            var nsm = new XmlNamespaceManager(doc.NameTable);
            nsm.AddNamespace("s", "http://schemas.xmlsoap.org/soap/envelope/");
            nsm.AddNamespace("u", Ns);
            XmlElement op = (XmlElement)doc.SelectSingleNode("/s:Envelope/s:Body/*", nsm);
            Func<string, string> arg = p => op.SelectSingleNode("u:" + p, nsm)?.InnerText;
            string result;
            lock (gate)
            {
                switch (op.LocalName)
                {
                    case "Connect":
                        result = "true";
                        break;
                    case "ChunkUploadProcess":
                        result = StoreChunk((XmlElement)op.SelectSingleNode("u:request", nsm), nsm);
                        break;
                    case "UploadingCompleted":
                        result = Bool(ChunkFile(int.Parse(arg("chunk_id"))) != null);
                        break;
                    case "ConsolidateFiles":
                        result = Bool(Consolidate(int.Parse(arg("queue_id"))));
                        break;
                    case "FileUploadProcess":
                        var request = (XmlElement)op.SelectSingleNode("u:request", nsm);
                        string name = Path.GetFileName(request.SelectSingleNode("u:Request/u:file_name", nsm).InnerText);
                        File.WriteAllBytes(Path.Combine(root, name), Convert.FromBase64String(request.SelectSingleNode("u:Data", nsm)?.InnerText ?? ""));
                        result = "true";
                        break;
                    case "IsFileExists":
                        result = Bool(File.Exists(Path.Combine(root, Path.GetFileName(arg("file_name") ?? ""))));
                        break;
                    default:
                        throw new InvalidOperationException("unknown operation " + op.LocalName);
                }
            }
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>"
                + "<" + op.LocalName + "Response xmlns=\"" + Ns + "\"><" + op.LocalName + "Result>" + result + "</" + op.LocalName + "Result></"
                + op.LocalName + "Response></soap:Body></soap:Envelope>";
        }

        // Writes the Base64 data as chunks/<queue_id>/<chunkorder>_<chunk_id>.part (the file name
        // the chunks join into is kept beside them) and answers with the chunk as it was sent.
        string StoreChunk(XmlElement request, XmlNamespaceManager nsm)
        {
            XmlElement chunk = (XmlElement)request.SelectSingleNode("u:Request", nsm);
            Func<string, string> field = f => chunk.SelectSingleNode("u:" + f, nsm).InnerText;
            string dir = Path.Combine(root, "chunks", int.Parse(field("queue_id")).ToString());
            Directory.CreateDirectory(dir);
            File.WriteAllText(Path.Combine(dir, "file_name"), Path.GetFileName(field("file_name")));
            string part = Path.Combine(dir, int.Parse(field("chunkorder")).ToString("D6") + "_" + int.Parse(field("chunk_id")) + ".part");
            File.WriteAllBytes(part, Convert.FromBase64String(request.SelectSingleNode("u:Data", nsm)?.InnerText ?? ""));
            return "<Response>" + chunk.InnerXml + "</Response><IsUploaded>true</IsUploaded>";
        }

        string ChunkFile(int chunkId)
        {
            return Directory.GetFiles(Path.Combine(root, "chunks"), "*_" + chunkId + ".part", SearchOption.AllDirectories).FirstOrDefault();
        }

        bool Consolidate(int queueId)
        {
            string dir = Path.Combine(root, "chunks", queueId.ToString());
            if (!Directory.Exists(dir)) return false;
            string[] parts = Directory.GetFiles(dir, "*.part").OrderBy(p => p, StringComparer.Ordinal).ToArray();
            if (parts.Length == 0) return false;
            string target = Path.Combine(root, File.ReadAllText(Path.Combine(dir, "file_name")));
            using (var output = new FileStream(target, FileMode.Create, FileAccess.Write))
                foreach (string p in parts)
                    using (var input = File.OpenRead(p))
                        input.CopyTo(output);
            Directory.Delete(dir, true);
            return true;
        }

        static string Bool(bool b) { return b ? "true" : "false"; }
    }
}
