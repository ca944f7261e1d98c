// Stand-in for the vendor's update and support web services (outside servers that can't be had here). One
// HTTP server on 127.0.0.1 answers SOAP 1.1 (namespace http://tempuri.org/) for two services, chosen by the
// file name of the request path, which is the real service's file name:
//   .../Update_WSDL.asmx   Check_Update: Get_Version(Soft_Name, ByRef Down_Link) -> the version of that
//                          program it was given and its download link ("" for a program it doesn't know)
//   .../Support.asmx       Support: Send_Request(Noe, Name, Code_Customer, Matn, Files) -> a reply text and
//                          the request's number; the request and its files are kept (Requests)
// The programs reach it by their URL settings: RALVELIN.Tools's My.MySettings RALVELIN_Tools_ir_sytetia_update_Update_WSDL
// and RALVELIN.Public's appSettings key WSDL_Support, e.g. http://127.0.0.1:8096/Support.asmx.
// Usage: mono UpdateService.exe [--address 127.0.0.1] [--port 8096] --version SOFT=1.2.3.4[=LINK] ...
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Xml.Linq;

namespace UpdateService
{
    /// <summary>A support request as it was sent.</summary>
    public class Request
    {
        public long Code;
        public string Noe, Name, Matn;
        public long Code_Customer;
        public DateTime Time;
        /// <summary>File name and bytes of each attached file.</summary>
        public List<KeyValuePair<string, byte[]>> Files = new List<KeyValuePair<string, byte[]>>();
    }

    public class UpdateServer
    {
        static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        static readonly XNamespace Tempuri = "http://tempuri.org/";

        private HttpListener listener;
        private readonly object gate = new object();
        private readonly Dictionary<string, string[]> versions = new Dictionary<string, string[]>(StringComparer.OrdinalIgnoreCase);
        /// <summary>Support requests received, in order.</summary>
        public readonly List<Request> Requests = new List<Request>();

        /// <summary>The version (and download link) reported for a program.</summary>
        public void SetVersion(string soft, string version, string link = "")
        {
            lock (gate) versions[soft] = new[] { version, link ?? "" };
        }

        /// <summary>Starts on the address and port (0: a free port) and returns the port.</summary>
        public int Start(IPAddress address, int port)
        {
            if (port == 0)
            {
                var probe = new TcpListener(address, 0);
                probe.Start();
                port = ((IPEndPoint)probe.LocalEndpoint).Port;
                probe.Stop();
            }
            listener = new HttpListener();
            listener.Prefixes.Add("http://" + address + ":" + port + "/");
            listener.Start();
            new Thread(Loop) { IsBackground = true }.Start();
            return port;
        }

        public void Stop()
        {
            try { listener?.Stop(); listener?.Close(); } catch { }
        }

        private void Loop()
        {
            while (listener != null && listener.IsListening)
            {
                HttpListenerContext ctx;
                try { ctx = listener.GetContext(); } catch { return; }
                ThreadPool.QueueUserWorkItem(_ => Serve(ctx));
            }
        }

        private void Serve(HttpListenerContext ctx)
        {
            int code = 200;
            XElement reply;
            try
            {
                string body;
                using (var r = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) body = r.ReadToEnd();
                var call = XDocument.Parse(body).Descendants(Soap + "Body").First().Elements().First();
                string file = ctx.Request.Url.AbsolutePath.Split('/').Last().ToLowerInvariant();
                lock (gate)
                {
                    if (file == "update_wsdl.asmx" && call.Name.LocalName == "Get_Version") reply = Get_Version(call);
                    else if (file == "support.asmx" && call.Name.LocalName == "Send_Request") reply = Send_Request(call);
                    else throw new Exception("No operation " + call.Name.LocalName + " at " + ctx.Request.Url.AbsolutePath);
                }
            }
            catch (Exception ex)
            {
                code = 500;
                reply = new XElement(Soap + "Fault", new XElement("faultcode", "soap:Client"), new XElement("faultstring", ex.Message));
            }
            var env = new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap), new XElement(Soap + "Body", reply));
            byte[] bytes = Encoding.UTF8.GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?>" + env.ToString(SaveOptions.DisableFormatting));
            ctx.Response.StatusCode = code;
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }

        private static XElement P(XElement call, string name) => call.Elements().FirstOrDefault(e => e.Name.LocalName == name);

        private static XElement Reply(XElement call, params object[] content) =>
            new XElement(Tempuri + (call.Name.LocalName + "Response"), new XAttribute("xmlns", Tempuri.NamespaceName), content);

        private XElement Get_Version(XElement call)
        {
            versions.TryGetValue(P(call, "Soft_Name")?.Value ?? "", out var v);
            return Reply(call, new XElement(Tempuri + "Get_VersionResult", v?[0] ?? ""), new XElement(Tempuri + "Down_Link", v?[1] ?? ""));
        }

        private XElement Send_Request(XElement call)
        {
            var req = new Request
            {
                Code = Requests.Count + 1,
                Noe = P(call, "Noe")?.Value,
                Name = P(call, "Name")?.Value,
                Code_Customer = long.TryParse(P(call, "Code_Customer")?.Value, out var c) ? c : 0,
                Matn = P(call, "Matn")?.Value,
                Time = DateTime.Now
            };
            foreach (var f in P(call, "Files")?.Elements() ?? Enumerable.Empty<XElement>())
            {
                string bytes = P(f, "FileByte")?.Value;
                req.Files.Add(new KeyValuePair<string, byte[]>(P(f, "File_Name")?.Value, string.IsNullOrEmpty(bytes) ? new byte[0] : Convert.FromBase64String(bytes)));
            }
            if (string.IsNullOrWhiteSpace(req.Name)) throw new Exception("Name is empty");
            Requests.Add(req);
            return Reply(call, new XElement(Tempuri + "Send_RequestResult", "درخواست شما با شماره " + req.Code + " ثبت شد."), new XElement(Tempuri + "Code", req.Code));
        }

        public static int Main(string[] args)
        {
            var server = new UpdateServer();
            IPAddress address = IPAddress.Loopback;
            int port = 8096;
            for (int i = 0; i < args.Length; i++)
            {
                switch (args[i])
                {
                    case "--address": address = IPAddress.Parse(args[++i]); break;
                    case "--port": port = int.Parse(args[++i]); break;
                    case "--version":
                        var f = args[++i].Split(new[] { '=' }, 3);
                        server.SetVersion(f[0], f[1], f.Length > 2 ? f[2] : "");
                        break;
                    default: Console.Error.WriteLine("unknown argument " + args[i]); return 2;
                }
            }
            port = server.Start(address, port);
            Console.WriteLine("Update and support stand-in on http://" + address + ":" + port + "/ (Update_WSDL.asmx, Support.asmx)");
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
