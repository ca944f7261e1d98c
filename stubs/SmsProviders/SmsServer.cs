// Stand-in for the SMS providers' web services that RALVELIN.SMS's built drivers call (the real ones are
// outside servers that can't be had here). One HTTP server on 127.0.0.1 answers SOAP 1.1 for three
// providers, chosen by the file name of the request path, which is the real service's file name:
//   .../v2.asmx                        SmsApp v2 (tempuri.org): SendSMS, GetMessageStatus, GetReceiveMessages, GetCredit
//   .../smsSendWebServiceforphp.asmx   Sepahan (tempuri.org): SendSingleSms, SendSms, GetDelivery, GetReceiveSMS, getCredit
//   .../service.asmx                   PayamKotah (SMSPanelWebService): FastSend, Send, GetStatus,
//                                      Get100MessagesFromDate, GetCredits
// The program reaches it by its web-service URL settings (My.MySettings RALVELIN_SMS_WS_*), e.g.
// RALVELIN_SMS_WS_SmsApp_v2 = http://127.0.0.1:8095/webservice/v2.asmx.
// It keeps accounts (user, password, line number, credit in message parts) and every message sent:
//  - a send costs its parts (160/153 Latin, 70/67 other characters) from the account's credit;
//  - delivery status: 1 delivered (recipient is a mobile 09xxxxxxxxx, +989..., 989...), 2 not delivered;
//  - a message sent to an account's line number lands in that line's inbox, as does one given to Deliver
//    (a phone sending to the line); inbox reads of unread messages mark them read.
// Error answers: SmsApp 4 unknown user, 5 wrong password, 8 credit too low (as the id);
// Sepahan -1 wrong user or password, -3 credit too low; PayamKotah -1 credit too low, -4 not the
// account's line, -18 mobiles and texts differ in count; other calls with a wrong login get a SOAP fault.
// Usage: mono SmsProviders.exe [--address 127.0.0.1] [--port 8095] --account user:pass:line[:credit] ...
//        then lines on standard input "in LINE FROM TEXT" deliver an incoming SMS to LINE.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using System.Xml.Linq;

namespace SmsProviders
{
    public class Account
    {
        public string User, Pass, Line;
        public double Credit;
    }

    public class Message
    {
        public long Id;
        public string User, From, To, Text;
        public DateTime Time;
        public int Parts;
        public bool Read;
        /// <summary>1 delivered, 2 not delivered.</summary>
        public int Status;
    }

    public class SmsServer
    {
        static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        static readonly XNamespace Xsi = "http://www.w3.org/2001/XMLSchema-instance";
        static readonly XNamespace Tempuri = "http://tempuri.org/";
        static readonly XNamespace Panel = "SMSPanelWebService";

        private HttpListener listener;
        private readonly object gate = new object();
        private long nextId = 10000;
        public readonly List<Account> Accounts = new List<Account>();
        /// <summary>Messages sent through the providers, in order.</summary>
        public readonly List<Message> Sent = new List<Message>();
        /// <summary>Messages received on the accounts' lines.</summary>
        public readonly List<Message> Inbox = new List<Message>();

        public Account AddAccount(string user, string pass, string line, double credit = 1000)
        {
            var a = new Account { User = user, Pass = pass, Line = line, Credit = credit };
            lock (gate) Accounts.Add(a);
            return a;
        }

        /// <summary>A phone (from) sends an SMS to an account's line.</summary>
        public void Deliver(string line, string from, string text)
        {
            lock (gate) Inbox.Add(new Message { Id = ++nextId, From = from, To = line, Text = text, Time = Now() });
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
                    switch (file)
                    {
                        case "v2.asmx": reply = SmsApp(call); break;
                        case "smssendwebserviceforphp.asmx": reply = Sepahan(call); break;
                        case "service.asmx": reply = PayamKotah(call); break;
                        default: throw new Fault("No service at " + ctx.Request.Url.AbsolutePath);
                    }
                }
            }
            catch (Exception ex)
            {
                code = 500;
                reply = new XElement(Soap + "Fault", new XElement("faultcode", "soap:Client"), new XElement("faultstring", ex.Message));
            }
            var env = new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap),
                new XAttribute(XNamespace.Xmlns + "xsi", Xsi), new XAttribute(XNamespace.Xmlns + "xsd", "http://www.w3.org/2001/XMLSchema"),
                new XElement(Soap + "Body", reply));
            byte[] bytes = Encoding.UTF8.GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?>" + env.ToString(SaveOptions.DisableFormatting));
            ctx.Response.StatusCode = code;
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }

        private class Fault : Exception { public Fault(string m) : base(m) { } }

        #region request and reply helpers
        private static string P(XElement call, string name) =>
            call.Elements().FirstOrDefault(e => e.Name.LocalName == name)?.Value;

        private static string[] A(XElement call, string name) =>
            call.Elements().FirstOrDefault(e => e.Name.LocalName == name)?.Elements().Select(e => e.Value).ToArray() ?? new string[0];

        private static XElement Reply(XNamespace ns, XElement call, params object[] content) =>
            new XElement(ns + (call.Name.LocalName + "Response"), new XAttribute("xmlns", ns.NamespaceName), content);

        private static XElement List(XNamespace ns, string name, string item, IEnumerable<object> values) =>
            new XElement(ns + name, values.Select(v => new XElement(ns + item, v)));

        private static DateTime Now() => DateTime.Now.AddTicks(-(DateTime.Now.Ticks % TimeSpan.TicksPerSecond));

        private static string Stamp(DateTime t) => t.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture);
        #endregion

        #region the provider's work
        /// <summary>0 when the login is right, 1 unknown user, 2 wrong password.</summary>
        private int Login(string user, string pass, out Account acc)
        {
            acc = Accounts.FirstOrDefault(a => a.User == user);
            if (acc == null) return 1;
            return acc.Pass == pass ? 0 : 2;
        }

        private Account Must(string user, string pass)
        {
            if (Login(user, pass, out var acc) != 0) throw new Fault("Invalid username or password");
            return acc;
        }

        /// <summary>Message parts of a text: 160 (153 each when longer) Latin characters, else 70 (67).</summary>
        public static int Parts(string text)
        {
            text = text ?? "";
            bool latin = text.All(c => c < 128);
            int single = latin ? 160 : 70, multi = latin ? 153 : 67;
            return text.Length <= single ? 1 : (text.Length + multi - 1) / multi;
        }

        /// <summary>A mobile in any of the forms 09xxxxxxxxx, 9xxxxxxxxx, 989..., +989..., 00989...</summary>
        public static bool IsMobile(string number) =>
            Regex.IsMatch(Regex.Replace(number ?? "", @"^(\+|00)?(98|0)?", ""), @"^9\d{9}$");

        /// <summary>Sends one message; the id, or 0 with the credit too low.</summary>
        private long Send(Account acc, string from, string to, string text)
        {
            int parts = Parts(text);
            if (acc.Credit < parts) return 0;
            acc.Credit -= parts;
            var m = new Message { Id = ++nextId, User = acc.User, From = from, To = to, Text = text, Time = Now(), Parts = parts, Status = IsMobile(to) ? 1 : 2 };
            Sent.Add(m);
            if (Accounts.Any(a => a.Line == to)) Inbox.Add(new Message { Id = ++nextId, From = from, To = to, Text = text, Time = m.Time });
            return m.Id;
        }

        private int Status(Account acc, long id) => Sent.FirstOrDefault(m => m.Id == id && m.User == acc.User)?.Status ?? 0;

        /// <summary>Messages on the line: unread ones (then marked read), read ones, or all; after a time.</summary>
        private List<Message> Received(string line, bool? read, DateTime? after = null, DateTime? until = null, int count = 0)
        {
            var list = Inbox.Where(m => m.To == line && (read == null || m.Read == read.Value)
                                        && (after == null || m.Time > after.Value) && (until == null || m.Time <= until.Value))
                            .OrderBy(m => m.Time).ThenBy(m => m.Id).ToList();
            if (count > 0) list = list.Take(count).ToList();
            if (read == false) list.ForEach(m => m.Read = true);
            return list;
        }
        #endregion

        #region SmsApp v2
        private XElement SmsApp(XElement call)
        {
            XNamespace ns = Tempuri;
            string user = P(call, "username"), pass = P(call, "password");
            switch (call.Name.LocalName)
            {
                case "SendSMS":
                {
                    string[] to = A(call, "recipientNumbers"), text = A(call, "messageBodies"), from = A(call, "senderNumbers");
                    var ids = new List<object>();
                    int login = Login(user, pass, out var acc);
                    if (login != 0) ids.Add(login == 1 ? 4 : 5);
                    else
                        for (int i = 0; i < to.Length; i++)
                        {
                            long id = Send(acc, from.Length > 0 ? from[0] : acc.Line, to[i], text.Length == to.Length ? text[i] : text.FirstOrDefault());
                            ids.Add(id == 0 ? 8 : id);
                        }
                    return Reply(ns, call, List(ns, "SendSMSResult", "long", ids));
                }
                case "GetMessageStatus":
                {
                    var acc = Must(user, pass);
                    return Reply(ns, call, List(ns, "GetMessageStatusResult", "int", A(call, "MessageIDs").Select(id => (object)Status(acc, long.Parse(id)))));
                }
                case "GetReceiveMessages":
                {
                    Must(user, pass);
                    int isRead = int.Parse(P(call, "isRead") ?? "0");
                    var list = Received(P(call, "destNumber"), isRead == 0 ? false : isRead == 1 ? true : (bool?)null);
                    return Reply(ns, call, new XElement(ns + "GetReceiveMessagesResult", list.Select(m => new XElement(ns + "Messages",
                        new XElement(ns + "MessageID", m.Id), new XElement(ns + "RecipientNumber", m.To), new XElement(ns + "SenderNumber", m.From),
                        new XElement(ns + "Body", m.Text), new XElement(ns + "ReceiveDate", m.Time.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))))));
                }
                case "GetCredit":
                    return Reply(ns, call, new XElement(ns + "GetCreditResult", Must(user, pass).Credit));
            }
            throw new Fault("SmsApp has no operation " + call.Name.LocalName);
        }
        #endregion

        #region Sepahan
        private XElement Sepahan(XElement call)
        {
            XNamespace ns = Tempuri;
            string user = P(call, "UserName"), pass = P(call, "Pass");
            Account acc;
            switch (call.Name.LocalName)
            {
                case "SendSingleSms":
                {
                    long id = Login(user, pass, out acc) != 0 ? -1 : Send(acc, P(call, "SenderNumber") ?? acc.Line, P(call, "MobileNumber"), P(call, "SmsText"));
                    return Reply(ns, call, new XElement(ns + "SendSingleSmsResult", id == 0 ? -3 : id));
                }
                case "SendSms":
                {
                    string[] text = A(call, "SmsText"), to = A(call, "MobileNumber");
                    bool same = P(call, "sendType") == "StaticText";
                    var ids = new List<object>();
                    if (Login(user, pass, out acc) != 0) ids.Add(-1);
                    else
                        for (int i = 0; i < to.Length; i++)
                        {
                            long id = Send(acc, P(call, "SenderNumber") ?? acc.Line, to[i], same || text.Length != to.Length ? text.FirstOrDefault() : text[i]);
                            ids.Add(id == 0 ? -3 : id);
                        }
                    return Reply(ns, call, List(ns, "SendSmsResult", "long", ids));
                }
                case "GetDelivery":
                    acc = Must(user, pass);
                    return Reply(ns, call, List(ns, "GetDeliveryResult", "int", A(call, "smsId").Select(id => (object)Status(acc, long.Parse(id)))));
                case "GetReceiveSMS":
                {
                    acc = Must(user, pass);
                    string type = P(call, "RecType");
                    int.TryParse(P(call, "Count"), out int count);
                    DateTime? from = null, to = null;
                    if (DateTime.TryParse(P(call, "FromDate"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var f)) from = f;
                    if (DateTime.TryParse(P(call, "ToDate"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var t)) to = t;
                    if (type != "WithDate") { from = null; to = null; }
                    var list = Received(acc.Line, type == "UnRead" ? false : (bool?)null, from, to, count);
                    return Reply(ns, call, new XElement(ns + "GetReceiveSMSResult", list.Select(m => new XElement(ns + "ReceiveSMS",
                        new XElement(ns + "ReceiveNumber", m.To), new XElement(ns + "SmsText", m.Text),
                        new XElement(ns + "Date", m.Time.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)),
                        new XElement(ns + "Time", m.Time.ToString("HH:mm:ss", CultureInfo.InvariantCulture)),
                        new XElement(ns + "unRead", "0"), new XElement(ns + "Read", "1"), new XElement(ns + "reciveCode", m.Id),
                        new XElement(ns + "FromNumber", m.From), new XElement(ns + "Error", 0)))));
                }
                case "getCredit":
                    return Reply(ns, call, new XElement(ns + "getCreditResult", Must(user, pass).Credit.ToString(CultureInfo.InvariantCulture)));
            }
            throw new Fault("Sepahan has no operation " + call.Name.LocalName);
        }
        #endregion

        #region PayamKotah
        private XElement PayamKotah(XElement call)
        {
            XNamespace ns = Panel;
            string op = call.Name.LocalName;
            var acc = Must(P(call, "Username"), P(call, "Password"));
            XElement result = new XElement(ns + (op + "Result"), "Success");
            switch (op)
            {
                case "FastSend":
                {
                    long id = P(call, "LineNumber") != acc.Line ? -4 : Send(acc, acc.Line, P(call, "Mobile"), P(call, "Message"));
                    return Reply(ns, call, result, new XElement(ns + "Refrence", id == 0 ? -1 : id));
                }
                case "Send":
                {
                    string[] to = A(call, "Mobiles"), text = A(call, "Messages");
                    var ids = new List<object>();
                    if (P(call, "LineNumber") != acc.Line) ids.Add(-4);
                    else if (text.Length != to.Length && text.Length != 1) ids.Add(-18);
                    else
                        for (int i = 0; i < to.Length; i++)
                        {
                            long id = Send(acc, acc.Line, to[i], text.Length == 1 ? text[0] : text[i]);
                            ids.Add(id == 0 ? -1 : id);
                        }
                    return Reply(ns, call, result, List(ns, "Results", "long", ids));
                }
                case "GetStatus":
                    return Reply(ns, call, result, List(ns, "Results", "int", A(call, "MessagesRefrence").Select(id => (object)Status(acc, long.Parse(id)))));
                case "Get100MessagesFromDate":
                {
                    DateTime after = DateTime.Parse(P(call, "Date"), CultureInfo.InvariantCulture);
                    var list = Received(P(call, "LineNumber"), null, after, null, 100);
                    return Reply(ns, call, result, new XElement(ns + "Messages", list.Select(m => new XElement(ns + "anyType",
                        new XAttribute(Xsi + "type", "IncomingMessage"), new XElement(ns + "From", m.From), new XElement(ns + "To", m.To),
                        new XElement(ns + "Message", m.Text), new XElement(ns + "Date", Stamp(m.Time))))));
                }
                case "GetCredits":
                    return Reply(ns, call, result, new XElement(ns + "Results", (long)acc.Credit));
            }
            throw new Fault("PayamKotah has no operation " + op);
        }
        #endregion
    }

    public static class Program
    {
        public static int Main(string[] args)
        {
            var server = new SmsServer();
            IPAddress address = IPAddress.Loopback;
            int port = 8095;
            for (int i = 0; i < args.Length; i++)
            {
                switch (args[i])
                {
                    case "--address": address = IPAddress.Parse(args[++i]); break;
                    case "--port": port = int.Parse(args[++i]); break;
                    case "--account":
                        var f = args[++i].Split(':');
                        server.AddAccount(f[0], f[1], f[2], f.Length > 3 ? double.Parse(f[3], CultureInfo.InvariantCulture) : 1000);
                        break;
                    default: Console.Error.WriteLine("unknown argument " + args[i]); return 2;
                }
            }
            port = server.Start(address, port);
            Console.WriteLine("SMS providers stand-in on http://" + address + ":" + port + "/ (v2.asmx, smsSendWebServiceforphp.asmx, service.asmx)");
            string line;
            while ((line = Console.ReadLine()) != null)
            {
                var p = line.Split(new[] { ' ' }, 4);
                if (p.Length == 4 && p[0] == "in") server.Deliver(p[1], p[2], p[3]);
            }
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
